namespace Utilities
{
	/// <summary>
	/// Initialize has an empty body, so calling it has no effect.
	/// </summary>
	internal class EmptyHolder
	{
		internal static void Initialize()
		{
		}
	}
}
