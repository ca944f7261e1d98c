using System.Drawing;
using Microsoft.VisualBasic.CompilerServices;

namespace Theme
{
	[StandardModule]
	internal sealed class ColorPalette
	{
		/// <summary>
		/// Shared static field; any form may read or overwrite it.
		/// </summary>
		public static Color PrimaryColor;

		public static Color SecondaryColor;
	}
}
