/*
 * Hosts the report designer and, in web mode, sets it up from a server. LoadConfiguration posts
 * the encoded report GUID to WebUri + "LoadConfiguration". The completion handler decodes the XML
 * reply and walks the children of its XmlResult root, passing each child to a Build method that
 * sets static designer and viewer options, fills the language menu, enables database services or
 * sets restrictions. After that it calls GetReportFromServer, which posts to "GetReport" and loads
 * the Base64 reply into the designer. The progress display opened at the start is closed when that
 * chain ends, on either path. Languages are switched through a separate "LoadLanguage" request,
 * and AutoMaximize keeps the page at the host's size.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Net;
using System.Threading;
using System.Windows;
using System.Windows.Controls;
using System.Xml;
using Stimulsoft.Base;
using Stimulsoft.Base.Localization;
using Stimulsoft.Base.Services;
using Stimulsoft.Controls.SL;
using Stimulsoft.Report;
using Stimulsoft.Report.Dictionary;
using Stimulsoft.Report.SL;
using Stimulsoft.Report.SL.Helpers;
using Stimulsoft.Report.SLDesign;


namespace Designer.SL
{
    public sealed partial class MainPage : UserControl
    {
        /// <summary>
        /// Backing field for AutoMaximize. Writes go through the property so that turning it on
        /// resizes the page at once.
        /// </summary>
        private bool _autoMaximize;

        public bool AutoMaximize
        {
            get { return this._autoMaximize; }
            set
            {
                // An unchanged value returns early. Setting true calls ContentResized right away,
                // so the page fills the host without waiting for a resize event. Setting false
                // leaves the current Width and Height as they are.
                if (this._autoMaximize == value) return;
                
                this._autoMaximize = value;
                this.ContentResized(null, EventArgs.Empty);
            }
        }

        /// <summary>
        /// GUID of the report to open, taken from the init parameters. A null or one-character
        /// value means no report: LoadConfiguration then sends a single space, and
        /// GetReportFromServer sends one too.
        /// </summary>
        internal string ReportGuid = null;

        public MainPage()
        {
            // Subscribed before InitializeComponent. ContentResized does nothing until
            // AutoMaximize is true.
            Application.Current.Host.Content.Resized += ContentResized;
            this.InitializeComponent();
        }

        private void ItemLanguageClick(object sender, RoutedEventArgs e)
        {
            // Each language menu item carries its language code in Tag. The fixed first item
            // carries "Default".
            string language = (string) ((FrameworkElement) sender).Tag;
            LoadLanguage(language);
        }

        private void LoadLanguage(string language)
        {
            // Null or empty codes are ignored. The code is lowercased, so "Default", "default" and
            // "EN" all restore the built-in localization without a server call.
            if (string.IsNullOrEmpty(language)) return;

            language = language.ToLower();
            if (language == "default" || language == "en")
            {
                StiLocalization.LoadDefaultLocalization();
                this.designer.Localize();
                return;
            }

            // Any other language is fetched only in web mode: the encoded code is posted to WebUri
            // + "LoadLanguage" and the reply is applied in LanguageUploadStringCompleted. Outside
            // web mode such a request does nothing.
            if (this.designer.IsWeb())
            {
                WebClient webClient = new WebClient();
                webClient.UploadStringCompleted += LanguageUploadStringCompleted;
                webClient.UploadStringAsync(new Uri(this.designer.WebUri + "LoadLanguage"), StiParseResultsHelper.EncodeString(language));
            }
        }

        private void LanguageUploadStringCompleted(object sender, UploadStringCompletedEventArgs e)
        {
            // A failed request or an empty reply leaves the current localization in place.
            // Otherwise the reply text is loaded and the designer relabels its UI.
            if ((e.Error != null) || (string.IsNullOrEmpty(e.Result))) return;

            StiLocalization.Load(e.Result);
            this.designer.Localize();
        }

        /// <summary>
        /// Called with the reader on the Localizations start tag. Builds a drop-down with a fixed
        /// Default item, which starts checked, then a separator and one item per child element. All
        /// items share GroupIndex 1.
        /// </summary>
        private void BuildListLanguages(ref XmlReader tr)
        {
            StiMenuEx menuLanguages = this.designer.ButtonLanguage;
            if (menuLanguages != null) menuLanguages.IsEnabled = true;

            StiTopMenuItemEx promenu = new StiTopMenuItemEx
            {
                FirstColumnWidth = 24,
                MinWidth = 180
            };

            StiMenuItemEx item = new StiMenuItemEx
            {
                IsCheckBoxButton = true,
                AutoCollapseOnChecked = true,
                GroupIndex = 1,
                IsChecked = true,
                Tag = ("Default")
            };

            item.Click += ItemLanguageClick;

            item.Content = new TextBlock
            {
                Text = "Default",
                Margin = new Thickness(28, 0, 0, 0)
            };
            promenu.Items.Add(item);

            promenu.Items.Add(new RibbonHorizontalSeparator { Margin = new Thickness(26, 0, 0, 0) });

            // Moves to the first child. Each child's element name becomes the item's text and its
            // content becomes the Tag. ReadElementContentAsString consumes the whole element, so
            // the loop ends when the reader climbs back to the Localizations end tag at a smaller
            // depth.
            tr.Read();
            int depth = tr.Depth;
            while (tr.Depth >= depth)
            {
                StiMenuItemEx item2 = new StiMenuItemEx
                {
                    GroupIndex = 1,
                    IsCheckBoxButton = true,
                    AutoCollapseOnChecked = true,
                    Content = new TextBlock
                    {
                        Margin = new Thickness(28, 0, 0, 0),
                        Text = CheckName(tr.Name)
                    },
                    Tag = tr.ReadElementContentAsString()
                };
                item2.Click += ItemLanguageClick;

                promenu.Items.Add(item2);
            }
            // Steps past the Localizations end tag, so the caller's loop continues with the next
            // sibling.
            tr.Read();

            // Links the menu and the ribbon button both ways: the button shows the menu, and the
            // menu knows its button.
            menuLanguages.DropDownContent = promenu;
            promenu.DropDownButton = menuLanguages;
        }

        static string CheckName(string name)
        {
            // Undoes three XML name escapes: _x0028_ becomes "(", _x0029_ becomes ")" and _x0020_
            // becomes a space; other escapes stay as they are. Example:
            // "Chinese_x0020__x0028_Simplified_x0029_" becomes "Chinese (Simplified)".
            return name.Replace("_x0028_", "(").Replace("_x0029_", ")").Replace("_x0020_", " ");
        }

        internal void LoadConfiguration()
        {
            // Only web mode has a server to ask. Otherwise nothing is requested and no progress
            // display is opened.
            if (!this.designer.IsWeb()) return;
            
            // This progress display is closed only by a completion handler. It closes directly
            // when the configuration request fails, or at the end of
            // WebClientLoadReportUploadStringCompleted otherwise.
            this.designer.StartProgressInformation(StiLocalization.Get("DesignerFx", "LoadingConfiguration"), Visibility.Collapsed, false);
            
            WebClient webClient = new WebClient();
            webClient.UploadStringCompleted += WebClientLoadConfigurationUploadStringCompleted;
            // The report GUID is posted encoded, as in GetReportFromServer; a single space stands for no report.
            webClient.UploadStringAsync(new Uri(this.designer.WebUri + "LoadConfiguration"), StiParseResultsHelper.EncodeString(this.ReportGuid ?? " "));
        }

        private void WebClientLoadConfigurationUploadStringCompleted(object sender, UploadStringCompletedEventArgs e)
        {
            // A failed request or an empty reply skips all configuration and the report request.
            if ((e.Error == null) && (!string.IsNullOrEmpty(e.Result)))
            {
                // Parsing, and every option setter it triggers, runs under the en-US culture. The
                // previous culture is put back before the report is requested.
                CultureInfo oldCultureInfo = Thread.CurrentThread.CurrentCulture;
                Thread.CurrentThread.CurrentCulture = new CultureInfo("en-US");

                // The reply is decoded into XML text. Each Build method receives the reader on its
                // child's start tag and leaves it on the next sibling, or on the XmlResult end
                // tag.
                var strReader = new StringReader(StiParseResultsHelper.DecodeString(e.Result));
                var tr = XmlReader.Create(strReader);

                tr.Read();
                if (tr.Name == "XmlResult")
                {
                    tr.Read();
                    int depth = tr.Depth;
                    // Runs while the reader is at child depth or deeper, and ends once it reaches
                    // the XmlResult end tag.
                    while (tr.Depth >= depth)
                    {
                        switch (tr.Name)
                        {
                            case "IsSilverlight40":
                                // Only the text "1" counts as true. When it is true and a report
                                // is already open, the demo label is updated at once.
                                StiConfig.IsSilverlight40 = ParseBoolValue(tr.ReadElementContentAsString());
                                if (StiConfig.IsSilverlight40 == true && this.designer.Report != null) StiSLUpdater.UpdateLabelDemo(this.designer);
                                break;

                            case "Localization":
                                // The server-chosen language follows LoadLanguage's rules, so
                                // "default" or "en" needs no further request.
                                LoadLanguage(tr.ReadElementContentAsString());
                                break;

                            case "Localizations":
                                BuildListLanguages(ref tr);
                                break;

                            case "Databases":
                                BuildDatabases(ref tr);
                                break;

                            case "MainMenu":
                                BuildMainMenuConfiguration(ref tr);
                                break;

                            case "Viewer":
                                BuildViewerConfiguration(ref tr);
                                break;

                            case "Dictionary":
                                BuildDictionaryConfiguration(ref tr);
                                break;

                            case "Restrictions":
                                BuildRestrictions(ref tr);
                                break;
                        }
                    }
                }

                tr.Close();
                strReader.Close();
                strReader.Dispose();

                Thread.CurrentThread.CurrentCulture = oldCultureInfo;

                // The report is requested only after every option and restriction above has been
                // set, so they are all in place before the designer receives it.
                this.GetReportFromServer();
                return;
            }

            // Set for Silverlight 4.0, if not setting configuration from server
            StiConfig.IsSilverlight40 = true;

            // No report is requested on this path, so the progress display is closed here.
            this.designer.CloseProgressInformation();
        }

        /// <summary>
        /// Called on the Databases start tag, whose first attribute holds the number of children.
        /// Each child's element name is the full type name of a database service to keep enabled.
        /// </summary>
        static void BuildDatabases(ref XmlReader tr)
        {
            //Unregistration datasources
            int count = int.Parse(tr.GetAttribute(0));
            string[] tempSources = new string[count];
            
            // Expects each child to be an empty element, because one Read moves from one child to
            // the next. Example: count 2 with children <A/><B/> gives tempSources [A, B] and
            // leaves the reader on the Databases end tag.
            tr.Read();
            int cmdCounter = -1;
            while (++cmdCounter < count)
            {
                tempSources[cmdCounter] = tr.Name;
                tr.Read();
            }

            // Steps past the Databases end tag.
            tr.Read();

            List<StiService> dbCollection = StiConfig.GetServices(StiLoadServiceType.Databases);
            List<StiService> providers = StiConfig.GetServices(StiLoadServiceType.DataAdapters);

            // Every database service except StiUndefinedDatabase is disabled first, and then only
            // the listed ones are enabled again. The server's list therefore acts as an allow
            // list.
            foreach (StiService service in dbCollection)
            {
                StiDatabase datasource = (StiDatabase)service;
                if (datasource is StiUndefinedDatabase) continue;
                datasource.ServiceEnabled = false;
            }

            cmdCounter = -1;
            // For each listed name, only the first service whose runtime type name matches is
            // enabled. A name with no match changes nothing.
            while (++cmdCounter < count)
            {
                foreach (StiService service in dbCollection)
                {
                    StiDatabase datasource = (StiDatabase)service;
                    if (datasource.GetType().FullName != tempSources[cmdCounter]) continue;
                    
                    datasource.ServiceEnabled = true;
                    //adding data adapters

                    StiSqlDatabase db = datasource as StiSqlDatabase;
                    // For an SQL database that is not a base database, an adapter is created from
                    // its DataAdapterType name qualified with the report assembly name. It is
                    // appended to the data adapter list only when the result is a
                    // StiSqlAdapterService.
                    if (db != null && !db.IsBaseDatabase)
                    {
                        StiSqlAdapterService adapter = StiActivator.CreateObject(db.DataAdapterType + ", Stimulsoft.Report.SL, Version=2013.2.1607.0, Culture=neutral, PublicKeyToken=ebe6666cba19647a") as StiSqlAdapterService;
                        if (adapter != null) providers.Add(adapter);
                    }

                    break;
                }
            }
        }

        /// <summary>
        /// Called on the MainMenu start tag. Most children turn one main menu option off by their
        /// presence alone, a few turn one on, and ExitUrl and PageLoadingMode carry values. If the
        /// end tag follows the start tag directly, nothing changes and ApplyMainMenuConfiguration
        /// is not called.
        /// </summary>
        private void BuildMainMenuConfiguration(ref XmlReader tr)
        {
            tr.Read();
            if (tr.NodeType == XmlNodeType.EndElement)
            {
                //do nothing
            }
            else
            {
                int counter = tr.Depth;
                while (tr.Depth >= counter)
                {
                    // Cases that read the element's content set this to false, because that read
                    // already moved past the element. The two Reads after the switch move past a
                    // child written as a start tag followed directly by its end tag, landing on
                    // the next sibling.
                    bool useDefaultBehaviour = true;
                    switch (tr.Name)
                    {
                        case "ExitUrl":
                            StiDesignerSLOptions.MainMenu.ExitUrl = tr.ReadElementContentAsString();
                            useDefaultBehaviour = false;
                            break;

                        case "CodeTabVisible":
                            // Presence hides the code tab. The element's text is not read.
                            StiOptions.Designer.CodeTabVisible = false;
                            break;

                        case "OpenReportEventAttached":
                            // These three flags are switched on by presence, unlike most MainMenu
                            // children, which switch an option off.
                            StiServerOptions.OpenReportEventAttached = true;
                            break;

                        case "SaveReportEventAttached":
                            StiServerOptions.SaveReportEventAttached = true;
                            break;

                        case "SaveReportAsEventAttached":
                            StiServerOptions.SaveReportAsEventAttached = true;
                            break;

                        case "AutoMaximize":
                            // Goes through the AutoMaximize setter, so the page is sized to the
                            // host immediately.
                            this.AutoMaximize = true;
                            break;

                        case "NewEnabled":
                            StiDesignerSLOptions.MainMenu.NewEnabled = false;
                            break;

                        case "ReportEnabled":
                            StiDesignerSLOptions.MainMenu.ReportEnabled = false;
                            break;

                        case "PageEnabled":
                            StiDesignerSLOptions.MainMenu.PageEnabled = false;
                            break;

                        case "DesignerEnabled":
                            StiDesignerSLOptions.MainMenu.DesignerEnabled = false;
                            break;

                        case "SaveReportEnabled":
                            StiDesignerSLOptions.MainMenu.SaveReportEnabled = false;
                            break;

                        case "SaveReportAsEnabled":
                            StiDesignerSLOptions.MainMenu.SaveReportAsEnabled = false;
                            break;

                        case "OpenReportFromGoogleDocsEnabled":
                            // Both of these are also switched on by presence.
                            StiDesignerSLOptions.MainMenu.OpenReportFromGoogleDocsEnabled = true;
                            break;

                        case "SaveReportAsToGoogleDocsEnabled":
                            StiDesignerSLOptions.MainMenu.SaveReportAsToGoogleDocs = true;
                            break;

                        case "OpenReportEnabled":
                            StiDesignerSLOptions.MainMenu.OpenReportEnabled = false;
                            break;

                        case "CloseEnabled":
                            StiDesignerSLOptions.MainMenu.CloseEnabled = false;
                            break;

                        case "SavePageAsEnabled":
                            StiDesignerSLOptions.MainMenu.SavePageAsEnabled = false;
                            break;

                        case "OpenPageEnabled":
                            StiDesignerSLOptions.MainMenu.OpenPageEnabled = false;
                            break;

                        case "DeletePageEnabled":
                            StiDesignerSLOptions.MainMenu.DeletePageEnabled = false;
                            break;

                        case "OptionsEnabled":
                            StiDesignerSLOptions.MainMenu.OptionsEnabled = false;
                            break;

                        case "CheckIssuesEnabled":
                            StiDesignerSLOptions.MainMenu.CheckIssuesEnabled = false;
                            break;

                        case "ExitEnabled":
                            StiDesignerSLOptions.MainMenu.ExitEnabled = false;
                            break;

                        case "PageLoadingMode":
                            // The element's integer text is cast directly to StiPageLoadingMode.
                            // ReadElementContentAsInt throws if the text is not an integer.
                            this.designer.PageLoadingMode = (StiPageLoadingMode) tr.ReadElementContentAsInt();
                            useDefaultBehaviour = false;
                            break;
                    }

                    if (!useDefaultBehaviour) continue;

                    tr.Read();
                    tr.Read();
                }

                // Applied once, after all MainMenu children have been read, so the designer sees
                // the final set of options.
                this.designer.ApplyMainMenuConfiguration();
            }
            // Steps past the MainMenu end tag.
            tr.Read();
        }

        /// <summary>
        /// Called on the Viewer start tag and walks its children the same way as
        /// BuildMainMenuConfiguration. A Show child hides that viewer element or save-format
        /// button, while SaveMode, ZoomMode and Zoom carry values. The options are only stored; no
        /// apply call is made here.
        /// </summary>
        private void BuildViewerConfiguration(ref XmlReader tr)
        {
            tr.Read();
            if (tr.NodeType == XmlNodeType.EndElement)
            {
                //do nothing
            }
            else
            {
                int counter = tr.Depth;
                while (tr.Depth >= counter)
                {
                    bool useDefaultBehaviour = true; 
                    switch (tr.Name)
                    {
                        case "ShowReportPrintButton":
                            StiOptions.Viewer.Elements.ShowReportPrintButton = false;
                            break;

                        case "ShowReportPrintToPrinterButton":
                            StiOptions.Viewer.Elements.ShowReportPrintToPrinterButton = false;
                            break;

                        case "ShowReportPrintToPdfButton":
                            StiOptions.Viewer.Elements.ShowReportPrintToPdfButton = false;
                            break;

                        case "ShowReportPrintToXpsButton":
                            StiOptions.Viewer.Elements.ShowReportPrintToXpsButton = false;
                            break;

                        case "ShowReportOpenButton":
                            StiOptions.Viewer.Elements.ShowReportOpenButton = false;
                            break;

                        case "ShowReportSaveButton":
                            StiOptions.Viewer.Elements.ShowReportSaveButton = false;
                            break;

                        case "ShowPageNewButton":
                            StiOptions.Viewer.Elements.ShowPageNewButton = false;
                            break;

                        case "ShowPageDeleteButton":
                            StiOptions.Viewer.Elements.ShowPageDeleteButton = false;
                            break;

                        case "ShowPageDesignButton":
                            StiOptions.Viewer.Elements.ShowPageDesignButton = false;
                            break;

                        case "ShowPageSizeButton":
                            StiOptions.Viewer.Elements.ShowPageSizeButton = false;
                            break;

                        case "ShowPageFirstButton":
                            StiOptions.Viewer.Elements.ShowPageFirstButton = false;
                            break;

                        case "ShowPagePreviousButton":
                            StiOptions.Viewer.Elements.ShowPagePreviousButton = false;
                            break;

                        case "ShowPageGoToButton":
                            StiOptions.Viewer.Elements.ShowPageGoToButton = false;
                            break;

                        case "ShowPageNextButton":
                            StiOptions.Viewer.Elements.ShowPageNextButton = false;
                            break;

                        case "ShowPageLastButton":
                            StiOptions.Viewer.Elements.ShowPageLastButton = false;
                            break;

                        case "ShowBookmarksPanel":
                            StiOptions.Viewer.Elements.ShowBookmarksPanel = false;
                            break;

                        case "ShowToolFindButton":
                            StiOptions.Viewer.Elements.ShowToolFindButton = false;
                            break;

                        case "ShowToolEditorButton":
                            StiOptions.Viewer.Elements.ShowToolEditorButton = false;
                            break;

                        case "ShowFullScreenButton":
                            StiOptions.Viewer.Elements.ShowFullScreenButton = false;
                            break;

                        case "ShowZoomOnePageButton":
                            StiOptions.Viewer.Elements.ShowZoomOnePageButton = false;
                            break;

                        case "ShowZoomTwoPagesButton":
                            StiOptions.Viewer.Elements.ShowZoomTwoPagesButton = false;
                            break;

                        case "ShowZoomPageWidthButton":
                            StiOptions.Viewer.Elements.ShowZoomPageWidthButton = false;
                            break;

                        case "ShowSliderZoomControl":
                            StiOptions.Viewer.Elements.ShowSliderZoomControl = false;
                            break;

                        case "ShowPageViewSingleModeButton":
                            StiOptions.Viewer.Elements.ShowPageViewSingleModeButton = false;
                            break;

                        case "ShowPageViewContinuousModeButton":
                            StiOptions.Viewer.Elements.ShowPageViewContinuousModeButton = false;
                            break;

                        case "ShowPageViewMultipleModeButton":
                            StiOptions.Viewer.Elements.ShowPageViewMultipleModeButton = false;
                            break;

                        case "ShowMainToolBar":
                            StiOptions.Viewer.Elements.ShowMainToolBar = false;
                            break;

                        //REPORT SAVE BUTTONS
                        case "ShowDocumentButton":
                            // Save-format buttons: each child present hides one export format from
                            // the viewer's save menu.
                            StiOptions.Viewer.SaveReportsButtons.ShowDocumentButton = false;
                            break;

                        case "ShowPdfButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowPdfButton = false;
                            break;

                        case "ShowXpsButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowXpsButton = false;
                            break;

                        case "ShowPpt2007Button":
                            StiOptions.Viewer.SaveReportsButtons.ShowPpt2007Button = false;
                            break;

                        case "ShowHtmlButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowHtmlButton = false;
                            break;

                        case "ShowHtml5Button":
                            StiOptions.Viewer.SaveReportsButtons.ShowHtml5Button = false;
                            break;

                        case "ShowMhtButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowMhtButton = false;
                            break;

                        case "ShowTextButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowTextButton = false;
                            break;

                        case "ShowRtfButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowRtfButton = false;
                            break;

                        case "ShowWord2007Button":
                            StiOptions.Viewer.SaveReportsButtons.ShowWord2007Button = false;
                            break;

                        case "ShowExcelButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowExcelButton = false;
                            break;

                        case "ShowExcelXmlButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowExcelXmlButton = false;
                            break;

                        // The element name here, like "ShowMetafile" below, lacks the "Button"
                        // suffix of the option it sets, so the server must send these exact names.
                        case "ShowExcel2007":
                            StiOptions.Viewer.SaveReportsButtons.ShowExcel2007Button = false;
                            break;

                        case "ShowCsvButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowCsvButton = false;
                            break;

                        case "ShowDbfButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowDbfButton = false;
                            break;

                        case "ShowXmlButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowXmlButton = false;
                            break;

                        case "ShowDifButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowDifButton = false;
                            break;

                        case "ShowSylkButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowSylkButton = false;
                            break;

                        case "ShowBmpButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowBmpButton = false;
                            break;

                        case "ShowGifButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowGifButton = false;
                            break;

                        case "ShowPcxButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowPcxButton = false;
                            break;

                        case "ShowJpegButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowJpegButton = false;
                            break;

                        case "ShowPngButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowPngButton = false;
                            break;

                        case "ShowTiffButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowTiffButton = false;
                            break;

                        case "ShowMetafile":
                            StiOptions.Viewer.SaveReportsButtons.ShowMetafileButton = false;
                            break;

                        case "ShowSvgButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowSvgButton = false;
                            break;

                        case "ShowSvgzButton":
                            StiOptions.Viewer.SaveReportsButtons.ShowSvgzButton = false;
                            break;

                        case "SaveMode":
                            // Client save mode is chosen only when the text is exactly "Client".
                            // Any other text, including empty, turns it off.
                            StiOptions.Viewer.SaveReportsButtons.IsClientSaveMode = tr.ReadElementContentAsString() == "Client";
                            useDefaultBehaviour = false;
                            break;


                        case "ZoomMode":
                            // Stores a mode code for the preview control: OnePage gives 1,
                            // TwoPages 2 and PageWidth 3. Any other name leaves initInvokeZoom
                            // unchanged, but the element is still consumed.
                            switch (tr.ReadElementContentAsString())
                            {
                                case "OnePage":
                                    designer.DesignerPreviewControl.initInvokeZoom = 1;
                                    break;
                                case "TwoPages":
                                    designer.DesignerPreviewControl.initInvokeZoom = 2;
                                    break;
                                case "PageWidth":
                                    designer.DesignerPreviewControl.initInvokeZoom = 3;
                                    break;
                            }
                            useDefaultBehaviour = false;
                            break;

                        case "Zoom":
                            // Stores a numeric zoom for the preview control.
                            // ReadElementContentAsDouble throws if the text is not a number.
                            designer.DesignerPreviewControl.initZoom = tr.ReadElementContentAsDouble();
                            useDefaultBehaviour = false;
                            break;
                    }

                    if (!useDefaultBehaviour) continue;

                    tr.Read();
                    tr.Read();
                }
            }
            // Steps past the Viewer end tag.
            tr.Read();
        }

        /// <summary>
        /// Called on the Dictionary start tag. The presence of AllowModifyConnections or
        /// AllowModifyDataSources forbids that kind of edit. Every child, known or not, is passed
        /// with the same two Reads, so each must be a start tag followed directly by its end tag.
        /// </summary>
        static void BuildDictionaryConfiguration(ref XmlReader tr)
        {
            tr.Read();
            if (tr.NodeType == XmlNodeType.EndElement)
            {
                //do nothing
            }
            else
            {
                int counter = tr.Depth;
                while (tr.Depth >= counter)
                {
                    switch (tr.Name)
                    {
                        case "AllowModifyConnections":
                            StiDesignerSLOptions.Dictionary.AllowModifyConnections = false;
                            break;

                        case "AllowModifyDataSources":
                            StiDesignerSLOptions.Dictionary.AllowModifyDataSources = false;
                            break;
                    }

                    tr.Read();
                    tr.Read();
                }
            }
            // Steps past the Dictionary end tag.
            tr.Read();
        }

        /// <summary>
        /// Called on the Restrictions start tag. The new set replaces the designer's restrictions
        /// as a whole, even when no r element was sent.
        /// </summary>
        private void BuildRestrictions(ref XmlReader tr)
        {
            StiRestrictions restrictions = new StiRestrictions();

            tr.Read();
            int depth = tr.Depth;
            while (tr.Depth >= depth)
            {
                if (tr.Name == "r")
                {
                    // Enters r. Each ReadElementContent call then consumes one child in order: a
                    // name, a StiDataType number and a StiRestrictionTypes number. Example:
                    // <r><n>Text1</n><t>2</t><v>3</v></r> adds ("Text1", (StiDataType)2,
                    // (StiRestrictionTypes)3).
                    tr.Read();
                    string name = tr.ReadElementContentAsString();
                    StiDataType dataType = (StiDataType)tr.ReadElementContentAsInt();
                    StiRestrictionTypes restriction = (StiRestrictionTypes)tr.ReadElementContentAsInt();

                    restrictions.Add(name, dataType, restriction);
                    
                    // Steps past the end tag of r, onto the next r or the Restrictions end tag.
                    tr.Read();
                }
            }

            // Moves past the Restrictions end tag, like the other Build methods.
            tr.Read();
            // Set during configuration parsing, so the restrictions are already in place when
            // GetReportFromServer is called.
            this.designer.Restrictions = restrictions;
        }

        /// <summary>
        /// Only the exact text "1" is true. "true", "0" and the empty string all give false.
        /// </summary>
        static bool ParseBoolValue(string value)
        {
            return (value == "1");
        }

        /// <summary>
        /// Called once configuration parsing has finished.
        /// </summary>
        private void GetReportFromServer()
        {
            if (!this.designer.IsWeb()) return;
            
            this.designer.SetLabelProgress(StiLocalization.Get("DesignerFx", "LoadingReport"));
            
            WebClient webClient = new WebClient();
            webClient.UploadStringCompleted += WebClientLoadReportUploadStringCompleted;
            // The GUID is sent only when it is longer than one character. Otherwise a single
            // encoded space is posted, the same no-report value that LoadConfiguration sends.
            if (this.ReportGuid != null && this.ReportGuid.Length > 1)
                webClient.UploadStringAsync(new Uri(this.designer.WebUri + "GetReport"), StiParseResultsHelper.EncodeString(this.ReportGuid));
            else
                webClient.UploadStringAsync(new Uri(this.designer.WebUri + "GetReport"), StiParseResultsHelper.EncodeString(" "));
        }

        private void WebClientLoadReportUploadStringCompleted(object sender, UploadStringCompletedEventArgs e)
        {
            // A reply of two characters or fewer is treated as no report, and the designer keeps
            // its current one. A longer reply is read as a Base64-encoded saved report, and
            // Convert.FromBase64String throws a FormatException on malformed text.
            if ((e.Error == null) && e.Result != null && (e.Result.Length > 2))
            {
                StiReport report = new StiReport();
                report.Load(Convert.FromBase64String(e.Result));
                this.designer.Report = report;
            }

            // Runs whether or not a report arrived, closing the progress display that
            // LoadConfiguration opened.
            this.designer.CloseProgressInformation();
        }

        private void ContentResized(object sender, EventArgs e)
        {
            // Also called directly by the AutoMaximize setter, with a null sender. While
            // AutoMaximize is false, the page keeps its own size.
            if (!this.AutoMaximize) return;
            
            this.Width = Application.Current.Host.Content.ActualWidth;
            this.Height = Application.Current.Host.Content.ActualHeight;
        }

        #region Public methods
        /// <summary>
        /// App calls this before MainPage is constructed. Besides storing the theme, it turns off
        /// the default theme.
        /// </summary>
        internal static void SetThemeName(StiSilverlightThemes theme)
        {
            StiWindowInternalHelper.Options.CurrentTheme = theme;
            StiOptions.Silverlight.Themes.UseDefaultTheme = false;
        }
        #endregion
    }
}
