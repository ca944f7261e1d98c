// Stand-in for DevExpress.Utils, XtraBars and XtraBars.Ribbon (not served): tooltips, bar items and a
// ribbon shown as a plain tool strip whose buttons are the items linked into its pages; a click runs the
// item's command.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public enum DefaultBoolean { True, False, Default }
    public class ToolTipItem { public string Text { get; set; } public int LeftIndent { get; set; } }
    public class ToolTipTitleItem : ToolTipItem { }
    public class SuperToolTip { public List<ToolTipItem> Items { get; } = new List<ToolTipItem>(); }
}

namespace DevExpress.Utils.Menu
{
    public class DXMenuItem { public string Caption { get; set; } }
}

namespace DevExpress.XtraBars
{
    public class BarItemImageOptions { public Image Image { get; set; } public Image LargeImage { get; set; } }

    public class BarItem : Component
    {
        public string Caption { get; set; }
        public int Id { get; set; }
        public string Name { get; set; }
        public DevExpress.Utils.SuperToolTip SuperTip { get; set; }
        public BarItemImageOptions ImageOptions { get; } = new BarItemImageOptions();
        /// <summary>Runs the item's command; a plain item has none.</summary>
        public virtual void PerformClick() { }
    }

    public class BarButtonGroup : BarItem { }
}

namespace DevExpress.XtraBars.Ribbon
{
    using DevExpress.XtraBars;

    public class RibbonPageGroup : Component
    {
        public string Name { get; set; }
        public string Text { get; set; }
        public List<BarItem> ItemLinks { get; } = new List<BarItem>();
    }

    public class RibbonPage : Component
    {
        public string Name { get; set; }
        public string Text { get; set; }
        public bool Visible { get; set; } = true;
        public List<RibbonPageGroup> Groups { get; } = new List<RibbonPageGroup>();
    }

    public class RibbonPageCategory : Component { }
    public class BackstageViewClientControl : Component { }

    public class RibbonControl : Control, ISupportInitialize
    {
        readonly ToolStrip strip = new ToolStrip { Dock = DockStyle.Fill, GripStyle = ToolStripGripStyle.Hidden };

        public RibbonControl() { Dock = DockStyle.Top; Controls.Add(strip); }

        public BarItem ExpandCollapseItem { get; } = new BarItem();
        public List<BarItem> Items { get; } = new List<BarItem>();
        public List<RibbonPage> Pages { get; } = new List<RibbonPage>();
        public int MaxItemId { get; set; }

        public void BeginInit() { }

        /// <summary>Shows one button per item linked into the visible pages' groups.</summary>
        public void EndInit()
        {
            strip.Items.Clear();
            foreach (var page in Pages)
            {
                if (!page.Visible) continue;
                foreach (var group in page.Groups)
                {
                    if (strip.Items.Count > 0) strip.Items.Add(new ToolStripSeparator());
                    foreach (var item in group.ItemLinks)
                    {
                        var b = new ToolStripButton(item.Caption, item.ImageOptions.Image) { Name = item.Name };
                        if (item.SuperTip != null && item.SuperTip.Items.Count > 0) b.ToolTipText = item.SuperTip.Items[item.SuperTip.Items.Count - 1].Text;
                        b.Click += (s, e) => item.PerformClick();
                        strip.Items.Add(b);
                    }
                }
            }
            Height = Math.Max(28, strip.PreferredSize.Height);
        }
    }
}
