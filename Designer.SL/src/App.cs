/*
 * Starts the designer on application startup. It reads the host's init parameters for the web
 * service URI, report GUID and theme, then builds MainPage with them and shows it as the root
 * visual. Any unhandled exception is marked handled and shown in a dialog, so the application
 * keeps running.
 */
using System;
using System.Windows;
using Stimulsoft.Report;

namespace Designer.SL
{
    public sealed partial class App : Application
    {

        public App()
        {
            this.Startup += this.ApplicationStartup;
            this.UnhandledException += ApplicationUnhandledException;
            
            this.InitializeComponent();
        }

        private void ApplicationStartup(object sender, StartupEventArgs e)
        {
            string webUri = null;
            string reportGuid = null;
            if (e.InitParams.Count > 0)
            {
                if (e.InitParams.ContainsKey("webUri")) webUri = e.InitParams["webUri"];
                if (e.InitParams.ContainsKey("ReportGuid")) reportGuid = e.InitParams["ReportGuid"];
                // The theme name is matched ignoring case, and an unknown name makes Enum.Parse
                // throw. App sets the theme before MainPage is constructed.
                if (e.InitParams.ContainsKey("Theme")) MainPage.SetThemeName((StiSilverlightThemes)Enum.Parse(typeof(StiSilverlightThemes), e.InitParams["Theme"], true));
            }

            var mainPage = new MainPage
            {
                ReportGuid = reportGuid
            };
            mainPage.designer.WebUri = webUri;

            this.RootVisual = mainPage;

            // Called last, because LoadConfiguration reads both WebUri and ReportGuid to build its
            // requests.
            mainPage.LoadConfiguration();
        }

        private static void ApplicationUnhandledException(object sender, ApplicationUnhandledExceptionEventArgs e)
        {
            e.Handled = true;
            StiExceptionProvider.Show(e.ExceptionObject, null);
        }
    }
}
