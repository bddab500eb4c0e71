// Stand-in for DevComponents.DotNetBar : the bar items (ButtonItem, CheckBoxItem, LabelItem, RibbonTabItem, ...) as ToolStripMenuItems.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public class BaseItem : ToolStripMenuItem
    {
        bool openRequested;

        public BaseItem()
        {
            // a strip opens an item's drop-down on mouse-down, before Click; here it opens only when asked (Expanded, AutoExpandOnClick, a submenu)
            DropDown.Opening += (s, e) => { if (!openRequested && !IsOnDropDown) e.Cancel = true; else Flatten(); };
        }

        public ToolStripItemCollection SubItems => DropDownItems;
        public bool AutoExpandOnClick { get; set; }
        public bool ShowSubItems { get; set; } = true;
        public bool CanCustomize { get; set; }
        public string Tooltip { get => ToolTipText; set => ToolTipText = value; }
        public bool BeginGroup { get; set; }
        public eItemAlignment ItemAlignment
        {
            get => Alignment == ToolStripItemAlignment.Right ? eItemAlignment.Far : eItemAlignment.Near;
            set => Alignment = value == eItemAlignment.Far ? ToolStripItemAlignment.Right : ToolStripItemAlignment.Left;
        }

        public bool Expanded
        {
            get => DropDown.Visible;
            set
            {
                if (!value) { HideDropDown(); return; }
                if (Owner == null || !HasDropDownItems) return;
                openRequested = true;
                try { ShowDropDown(); } finally { openRequested = false; }
            }
        }

        // shows the sub-items as a popup on any control (ButtonX, ContextMenuBar)
        internal void PopupAt(Control ctl, Point pt)
        {
            if (!HasDropDownItems) return;
            openRequested = true;
            try { DropDown.Show(ctl, pt); } finally { openRequested = false; }
        }

        // ItemContainers only lay items out: their children go straight into the popup
        void Flatten()
        {
            // In DotNetBar an ItemContainer stays a child and lays out its items inside the popup.
            // Here the move is permanent. After the first opening the parent's SubItems holds the
            // container's items directly, and the container is removed with its own SubItems left
            // empty.
            for (int i = 0; i < DropDownItems.Count; i++)
                if (DropDownItems[i] is ItemContainer c)
                {
                    var kids = c.DropDownItems.Cast<ToolStripItem>().ToArray();
                    c.DropDownItems.Clear();
                    DropDownItems.RemoveAt(i);
                    for (int j = 0; j < kids.Length; j++) DropDownItems.Insert(i + j, kids[j]);
                    i--;
                }
        }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            if (AutoExpandOnClick && !IsOnDropDown && !Expanded) Expanded = true;
        }

        public void Refresh() => Invalidate();
    }

    public class ButtonItem : BaseItem
    {
        Icon icon;
        Timer pulse;
        Color pulseBack;

        public eButtonStyle ButtonStyle { get; set; }
        public eButtonColor ColorTable { get; set; }
        public eHotTrackingStyle HotTrackingStyle { get; set; }
        public Size ImageFixedSize { get; set; }
        public int ImagePaddingHorizontal { get; set; }
        public int ImagePaddingVertical { get; set; }
        public string OptionGroup { get; set; }
        public bool RibbonWordWrap { get; set; }
        public int SubItemsExpandWidth { get; set; }

        public Icon Icon
        {
            get => icon;
            set { icon = value; if (value != null && Image == null) Image = value.ToBitmap(); }
        }

        public eImagePosition ImagePosition
        {
            get => TextImageRelation == TextImageRelation.ImageAboveText ? eImagePosition.Top : eImagePosition.Left;
            set => TextImageRelation = value == eImagePosition.Top ? TextImageRelation.ImageAboveText : TextImageRelation.ImageBeforeText;
        }

        // draws attention to the button by blinking its background until StopPulse
        public void Pulse()
        {
            if (pulse != null) return;
            pulseBack = BackColor;
            pulse = new Timer { Interval = 500 };
            pulse.Tick += (s, e) => BackColor = BackColor == pulseBack ? Color.Gold : pulseBack;
            pulse.Start();
        }

        public void StopPulse()
        {
            if (pulse == null) return;
            pulse.Dispose(); pulse = null;
            BackColor = pulseBack;
        }
    }

    public class CheckBoxItem : BaseItem { }

    public class LabelItem : BaseItem { }

    public class ItemContainer : BaseItem
    {
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public int ItemSpacing { get; set; }
        public eOrientation LayoutOrientation { get; set; }
        public Size MinimumSize { get; set; }
    }

    public class QatCustomizeItem : BaseItem
    {
        /// <summary>
        /// DotNetBar shows this item as the quick access toolbar's customize drop-down. Here it is
        /// never shown, so nothing can be customized.
        /// </summary>
        public QatCustomizeItem() { Available = false; }
    }

    public class DockContainerItem : BaseItem { }

    public class Office2007StartButton : ButtonItem { }

    // a tab of a RibbonControl: checking it shows its Panel and hides the other tabs' panels
    public class RibbonTabItem : ButtonItem
    {
        RibbonPanel panel;
        RibbonControl Ribbon => Owner?.Parent as RibbonControl;

        public RibbonPanel Panel
        {
            get => panel;
            set { panel = value; if (base.Checked) Ribbon?.SelectTab(this); }
        }

        public new bool Checked
        {
            get => base.Checked;
            set
            {
                if (value && Ribbon != null) Ribbon.SelectTab(this);
                else base.Checked = value;
            }
        }

        public new void Select() => Checked = true;

        internal void SetChecked(bool value)
        {
            base.Checked = value;
            BackColor = value ? SystemColors.Window : Color.Empty;
            if (panel != null) panel.Visible = value;
        }

        protected override void OnClick(EventArgs e)
        {
            Ribbon?.SelectTab(this);
            base.OnClick(e);
        }
    }
}
