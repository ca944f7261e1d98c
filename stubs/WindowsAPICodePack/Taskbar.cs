// Stand-in for Microsoft.WindowsAPICodePack.Taskbar (not served): the Windows 7+ taskbar progress. That
// taskbar exists only on Windows 7 or later, so elsewhere IsPlatformSupported is false and callers skip
// the progress calls; the stand-in has no taskbar to show progress on in any case.
using System;

namespace Microsoft.WindowsAPICodePack.Taskbar
{
    public enum TaskbarProgressBarState { NoProgress }

    public class TaskbarManager
    {
        public static bool IsPlatformSupported =>
            Environment.OSVersion.Platform == PlatformID.Win32NT && Environment.OSVersion.Version >= new Version(6, 1);

        public static TaskbarManager Instance { get; } = new TaskbarManager();
        public void SetProgressValue(int currentValue, int maximumValue) { }
        public void SetProgressState(TaskbarProgressBarState state) { }
    }
}
