// Stand-in for DevComponents.DotNetBar : panels, navigation pane, tab control and wizard as plain WinForms containers.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public class PanelEx : Panel
    {
        public PanelEx() { BackColor = SystemColors.Control; }
        public ItemStyle Style { get; } = new ItemStyle();
        public Color CanvasColor { get; set; }
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
    }

    public class PanelDockContainer : PanelEx { }

    public class NavigationPanePanel : PanelEx
    {
        public BaseItem ParentItem { get; set; }
    }

    /// <summary>
    /// In DotNetBar a DockSite hosts docked bars. Here it is an empty Control with no docking or
    /// layout of what is put in it.
    /// </summary>
    public class DockSite : Control { }

    // title on top, item buttons at the bottom, the content panel in between
    public class NavigationPane : Panel
    {
        class TitlePanelEx : PanelEx
        {
            protected override void OnPaint(PaintEventArgs e)
            {
                base.OnPaint(e);
                TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left);
            }
            protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); Invalidate(); }
        }

        readonly PanelEx title = new TitlePanelEx { Dock = DockStyle.Top, Height = 24 };
        readonly ToolStrip bar = new ToolStrip { Dock = DockStyle.Bottom, GripStyle = ToolStripGripStyle.Hidden, AutoSize = false, Height = 30 };

        public NavigationPane()
        {
            Controls.Add(title);
            Controls.Add(bar);
        }

        public PanelEx TitlePanel => title;
        public ToolStripItemCollection Items => bar.Items;
        /// <summary>
        /// Both paddings are only stored. Unlike DotNetBar, they are never applied to the bar's
        /// buttons.
        /// </summary>
        public int ItemPaddingBottom { get; set; }
        public int ItemPaddingTop { get; set; }
        public int NavigationBarHeight { get => bar.Height; set => bar.Height = value; }
        public eDotNetBarStyle Style { get; set; }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control != title && e.Control != bar) { title.SendToBack(); bar.SendToBack(); }
        }
    }

    public class TabItem : Component
    {
        Control attached;
        string text;
        internal TabControl Owner;
        internal ToolStripButton Button;

        public TabItem() { }
        public TabItem(IContainer container) { container.Add(this); }

        public string Name { get; set; }
        public string Text { get => text; set { text = value; if (Button != null) Button.Text = value; } }
        public event EventHandler Click;
        internal void RaiseClick() => Click?.Invoke(this, EventArgs.Empty);

        public Control AttachedControl
        {
            get => attached;
            set
            {
                attached = value;
                if (value is TabControlPanel p && p.TabItem != this) p.TabItem = this;
                Owner?.Apply();
            }
        }
    }

    public class TabControlPanel : PanelEx
    {
        TabItem tab;
        public TabItem TabItem
        {
            get => tab;
            set { tab = value; if (value != null && value.AttachedControl != this) value.AttachedControl = this; }
        }
    }

    public class TabStripTabChangingEventArgs : EventArgs
    {
        public TabStripTabChangingEventArgs(TabItem oldTab, TabItem newTab) { OldTab = oldTab; NewTab = newTab; }
        public bool Cancel { get; set; }
        public TabItem OldTab { get; }
        public TabItem NewTab { get; }
    }

    // a strip of tab headers; only the selected tab's AttachedControl is shown. Every change of tab, by click or by code, can be cancelled.
    public class TabControl : Control, ISupportInitialize
    {
        readonly ToolStrip header = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden };
        int selected;

        public TabControl()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            Tabs = new TabCollection(this);
            Controls.Add(header);
        }

        public class TabCollection : Collection<TabItem>
        {
            readonly TabControl owner;
            internal TabCollection(TabControl owner) { this.owner = owner; }
            protected override void InsertItem(int index, TabItem item) { base.InsertItem(index, item); owner.Rebuild(); }
            protected override void RemoveItem(int index) { base.RemoveItem(index); owner.Rebuild(); }
            protected override void ClearItems() { base.ClearItems(); owner.Rebuild(); }
        }

        public TabCollection Tabs { get; }
        public event EventHandler<TabStripTabChangingEventArgs> SelectedTabChanging;
        /// <summary>
        /// Only stored: tab headers here cannot be dragged to a new order, as they can in
        /// DotNetBar.
        /// </summary>
        public bool CanReorderTabs { get; set; }
        public Font SelectedTabFont { get; set; }
        public eTabStripStyle Style { get; set; }
        public eTabLayoutType TabLayoutType { get; set; }
        public eTabStripAlignment TabAlignment
        {
            get => header.Dock == DockStyle.Bottom ? eTabStripAlignment.Bottom : eTabStripAlignment.Top;
            set => header.Dock = value == eTabStripAlignment.Bottom ? DockStyle.Bottom : DockStyle.Top;
        }

        public int SelectedTabIndex { get => selected; set => Change(value); }

        public TabItem SelectedTab
        {
            get => selected >= 0 && selected < Tabs.Count ? Tabs[selected] : null;
            set => Change(Tabs.IndexOf(value));
        }

        bool Change(int index)
        {
            if (index < 0 || index >= Tabs.Count) { if (Tabs.Count == 0) selected = index; return false; }
            if (index == selected) return true;
            var e = new TabStripTabChangingEventArgs(SelectedTab, Tabs[index]);
            SelectedTabChanging?.Invoke(this, e);
            if (e.Cancel) return false;
            selected = index;
            Apply();
            return true;
        }

        void Rebuild()
        {
            header.Items.Clear();
            foreach (TabItem t in Tabs)
            {
                TabItem tab = t;
                tab.Owner = this;
                tab.Button = new ToolStripButton(tab.Text);
                tab.Button.Click += (s, e) => { if (Change(Tabs.IndexOf(tab))) tab.RaiseClick(); };
                header.Items.Add(tab.Button);
            }
            Apply();
        }

        internal void Apply()
        {
            for (int i = 0; i < Tabs.Count; i++)
            {
                TabItem t = Tabs[i];
                t.Button.Checked = i == selected;
                if (t.AttachedControl != null) t.AttachedControl.Visible = i == selected;
            }
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control != header) header.SendToBack();
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public class WizardPage : Panel
    {
        public bool AntiAlias { get; set; }
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
        public bool InteriorPage { get; set; } = true;
        public string PageDescription { get; set; }
        public string PageTitle { get; set; }
        public ElementStyle Style { get; } = new ElementStyle();
    }

    public class WizardCancelPageChangeEventArgs : EventArgs
    {
        public WizardCancelPageChangeEventArgs(WizardPage oldPage, WizardPage newPage, eWizardPageChangeSource source)
        { OldPage = oldPage; NewPage = newPage; PageChangeSource = source; }
        public bool Cancel { get; set; }
        public WizardPage OldPage { get; }
        public WizardPage NewPage { get; }
        public eWizardPageChangeSource PageChangeSource { get; }
    }

    // one page at a time (where the designer placed it), a title header for interior pages, Back/Next/Finish/Cancel below
    public class Wizard : Control
    {
        readonly Panel header = new Panel { Dock = DockStyle.Top, Height = 66 };
        readonly Panel footer = new Panel { Dock = DockStyle.Bottom, Height = 46 };
        readonly Button back = new Button { Text = "< Back" }, next = new Button { Text = "Next >" },
                        finish = new Button { Text = "Finish" }, cancel = new Button { Text = "Cancel" };
        int current = -1;

        public Wizard()
        {
            WizardPages = new PageCollection(this);
            Button[] buttons = { back, next, finish, cancel };
            for (int i = 0; i < buttons.Length; i++)
            {
                buttons[i].Size = new Size(75, 23);
                buttons[i].Anchor = AnchorStyles.Top | AnchorStyles.Right;
                footer.Controls.Add(buttons[i]);
            }
            footer.Resize += (s, e) => { for (int i = 0; i < buttons.Length; i++) buttons[i].Location = new Point(footer.Width - (buttons.Length - i) * 82 - 4, 12); };
            header.Paint += PaintHeader;
            back.Click += (s, e) => GoTo(current - 1, eWizardPageChangeSource.BackButton);
            next.Click += (s, e) => GoTo(current + 1, eWizardPageChangeSource.NextButton);
            finish.Click += (s, e) => FinishButtonClick?.Invoke(this, new CancelEventArgs());
            cancel.Click += (s, e) => CancelButtonClick?.Invoke(this, new CancelEventArgs());
            Controls.Add(header);
            Controls.Add(footer);
        }

        public class PageCollection : Collection<WizardPage>
        {
            readonly Wizard owner;
            internal PageCollection(Wizard owner) { this.owner = owner; }
            public void AddRange(WizardPage[] pages) { foreach (WizardPage p in pages) Add(p); }
            protected override void InsertItem(int index, WizardPage item)
            {
                base.InsertItem(index, item);
                owner.Controls.Add(item);
                owner.ShowPage(owner.current < 0 ? 0 : owner.current);
            }
        }

        public PageCollection WizardPages { get; }
        public event CancelEventHandler CancelButtonClick;
        public event CancelEventHandler FinishButtonClick;
        public event EventHandler<WizardCancelPageChangeEventArgs> WizardPageChanging;
        public int FinishButtonTabIndex { get => finish.TabIndex; set => finish.TabIndex = value; }
        public ElementStyle FooterStyle { get; } = new ElementStyle();
        public ElementStyle HeaderStyle { get; } = new ElementStyle();
        /// <summary>
        /// Only stored. Unlike DotNetBar's Wizard, PaintHeader draws no header image, only the
        /// title and description.
        /// </summary>
        public Size HeaderImageSize { get; set; }
        /// <summary>
        /// Only stored. No Help button is created, so setting this true shows nothing, unlike
        /// DotNetBar's Wizard.
        /// </summary>
        public bool HelpButtonVisible { get; set; }
        public string LicenseKey { get; set; }

        void GoTo(int index, eWizardPageChangeSource source)
        {
            if (index < 0 || index >= WizardPages.Count) return;
            var e = new WizardCancelPageChangeEventArgs(WizardPages[current], WizardPages[index], source);
            WizardPageChanging?.Invoke(this, e);
            if (!e.Cancel) ShowPage(index);
        }

        void ShowPage(int index)
        {
            current = index;
            for (int i = 0; i < WizardPages.Count; i++) WizardPages[i].Visible = i == index;
            WizardPage page = WizardPages[index];
            page.BringToFront();
            header.Visible = page.InteriorPage;
            header.Invalidate();
            back.Enabled = index > 0;
            next.Enabled = index < WizardPages.Count - 1;
            finish.Enabled = index == WizardPages.Count - 1;
        }

        void PaintHeader(object sender, PaintEventArgs e)
        {
            e.Graphics.Clear(HeaderStyle.BackColor.IsEmpty ? SystemColors.Window : HeaderStyle.BackColor);
            if (current < 0) return;
            WizardPage page = WizardPages[current];
            using (var bold = new Font(Font, FontStyle.Bold))
                TextRenderer.DrawText(e.Graphics, page.PageTitle, bold, new Point(12, 10), ForeColor);
            TextRenderer.DrawText(e.Graphics, page.PageDescription, Font, new Rectangle(24, 30, header.Width - 36, 32), ForeColor, TextFormatFlags.WordBreak);
        }
    }
}
