// Stand-in for DevComponents.DotNetBar : forms, ribbon, bars and context menus as plain WinForms controls.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevComponents.DotNetBar.Rendering;

namespace DevComponents.DotNetBar
{
    public class Office2007Form : Form { }

    public class Office2007RibbonForm : Office2007Form { }

    public static class RibbonPredefinedColorSchemes
    {
        public static void ChangeOffice2007ColorTable(Control target, eOffice2007ColorScheme scheme)
        {
            target.BackColor = scheme == eOffice2007ColorScheme.Black ? Color.FromArgb(83, 83, 83)
                : scheme == eOffice2007ColorScheme.Silver ? Color.FromArgb(111, 121, 145) : Color.FromArgb(79, 129, 189);
        }
    }

    // header (quick-access row with the File button, then the tab row) above the checked tab's RibbonPanel
    public class RibbonControl : Control
    {
        readonly ToolStrip qat = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden };
        readonly ToolStrip tabs = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden };

        public RibbonControl()
        {
            BackColor = SystemColors.Control;
            Controls.Add(tabs);
            Controls.Add(qat);
        }

        public ToolStripItemCollection Items => tabs.Items;
        public ToolStripItemCollection QuickToolbarItems => qat.Items;
        public bool CaptionVisible { get; set; }
        public Font KeyTipsFont { get; set; }
        public eOffice2007ColorScheme Office2007ColorTable { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public int TabGroupHeight { get; set; }

        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); tabs.Font = qat.Font = Font; }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            // header strips dock first (back of the z-order) so the panels fill the space below them
            if (e.Control != tabs && e.Control != qat) { tabs.SendToBack(); qat.SendToBack(); }
        }

        internal void SelectTab(RibbonTabItem tab)
        {
            foreach (ToolStripItem i in tabs.Items)
                if (i is RibbonTabItem t && t != tab) t.SetChecked(false);
            tab.SetChecked(true);
        }

        protected override void OnCreateControl()
        {
            base.OnCreateControl();
            RibbonTabItem first = null;
            foreach (ToolStripItem i in tabs.Items)
                if (i is RibbonTabItem t) { if (t.Checked) { SelectTab(t); return; } first = first ?? t; }
            if (first != null) SelectTab(first);
        }
    }

    public class RibbonPanel : Panel
    {
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
    }

    // a group of big buttons with its caption underneath
    public class RibbonBar : Control
    {
        readonly ToolStrip strip = new ToolStrip { Dock = DockStyle.Fill, GripStyle = ToolStripGripStyle.Hidden, AutoSize = false, ImageScalingSize = new Size(32, 32) };
        readonly Label caption = new Label { Dock = DockStyle.Bottom, Height = 16, TextAlign = ContentAlignment.MiddleCenter };

        public RibbonBar()
        {
            Controls.Add(strip);
            Controls.Add(caption);
        }

        int designWidth;

        // on show: widen to fit every button (plain buttons take more room than the designer gave);
        // beyond the room left in the panel the strip's overflow button holds the rest
        protected override void OnVisibleChanged(EventArgs e)
        {
            base.OnVisibleChanged(e);
            if (!Visible || Parent == null) return;
            if (designWidth == 0) designWidth = Width;
            int w = strip.Padding.Horizontal + 4, room = Parent.DisplayRectangle.Width - Parent.Padding.Horizontal;
            foreach (Control c in Parent.Controls) if (c != this && c.Dock == DockStyle.Left) room -= c.Width;
            foreach (ToolStripItem i in strip.Items)
            {
                if (!i.Available) continue;
                if (i.TextImageRelation == TextImageRelation.ImageAboveText)
                {
                    // big button: as wide as its text or image, as tall as the bar
                    i.AutoSize = false;
                    i.Size = new Size(Math.Max(TextRenderer.MeasureText(i.Text ?? "", i.Font).Width, strip.ImageScalingSize.Width) + 12, strip.DisplayRectangle.Height - 2);
                }
                w += i.Width + i.Margin.Horizontal;
            }
            Width = Math.Max(designWidth, Math.Min(w, room));
        }

        public ToolStripItemCollection Items => strip.Items;
        public bool AutoOverflowEnabled { get => strip.CanOverflow; set => strip.CanOverflow = value; }
        public bool AutoSizeItems { get; set; }
        public string LicenseKey { get; set; }
        public eDotNetBarStyle Style { get; set; }
        // the designer's padding makes room for ribbon art; the buttons use the whole bar
        public new Padding Padding { get; set; }

        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); caption.Text = Text; }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); strip.Font = Font; }
    }

    public class Bar : ToolStrip, ISupportInitialize
    {
        public Bar() { GripStyle = ToolStripGripStyle.Hidden; }
        public eBarType BarType { get; set; }
        public bool CanHide { get; set; }
        public eBorderType DockedBorderStyle { get; set; }
        public eGrabHandleStyle GrabHandleStyle { get; set; }
        public Color SingleLineColor { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    // holds popup menus (its items' SubItems) and shows them on right-click over the controls they are set for
    public class ContextMenuBar : Control, ISupportInitialize
    {
        readonly ToolStrip strip = new ToolStrip();
        readonly Dictionary<Control, BaseItem> menus = new Dictionary<Control, BaseItem>();

        public ContextMenuBar() { Visible = false; }

        public ToolStripItemCollection Items => strip.Items;
        public eDockSide DockSide { get; set; }
        public eDotNetBarStyle Style { get; set; }

        public void SetContextMenuEx(Control ctl, BaseItem item)
        {
            if (!menus.ContainsKey(ctl)) ctl.MouseUp += (s, e) => { if (e.Button == MouseButtons.Right && menus[ctl] != null) menus[ctl].PopupAt(ctl, e.Location); };
            menus[ctl] = item;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
