// Stand-in for SpiceLogic.WinHTMLEditor : an HTML editor shown as its raw HTML in a plain text view, with the toolbars and members EMP uses.
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Net;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace SpiceLogic.WinHTMLEditor
{
    public enum ToolStripHosts { Toolbar1, Toolbar2 }
    public enum ScrollBarVisibility { None, Horizontal, Vertical, Both, Default, Auto }

    // a toolbar button description, as the designer lists them
    public class FactoryItem
    {
        public FactoryItem(string name, ToolStripHosts host, bool b1, bool b2, bool b3, bool b4, string text, Image image, Color backColor,
            Image backgroundImage, ImageLayout backgroundImageLayout, ToolStripItemDisplayStyle displayStyle, Font font, Color foreColor,
            ContentAlignment imageAlign, ToolStripItemImageScaling imageScaling, Color imageTransparentColor, RightToLeft rightToLeft,
            string toolTipText, ContentAlignment textAlign, ToolStripTextDirection textDirection, TextImageRelation textImageRelation,
            ToolStripItemAlignment alignment, Size size)
        {
            // Only name, text, image and tooltip are kept. Host and every style argument are
            // ignored. InsertItem looks the name up in Toolbar1 only, so an item meant for
            // Toolbar2 changes nothing.
            Name = name; Host = host; Text = text; Image = image; ToolTipText = toolTipText;
        }
        public string Name { get; }
        public ToolStripHosts Host { get; }
        public string Text { get; }
        public Image Image { get; }
        public string ToolTipText { get; }
    }

    public class SpellCheckDictionary { public string DictionaryFile { get; set; } }
    public class SpellChecker { public SpellCheckDictionary Dictionary { get; set; } }

    public class HTMLEditor : UserControl, ISupportInitialize
    {
        static readonly Regex Body = new Regex(@"(<body[^>]*>)(.*)(</body>)", RegexOptions.IgnoreCase | RegexOptions.Singleline);
        readonly RichTextBox box = new RichTextBox { Dock = DockStyle.Fill, WordWrap = false, DetectUrls = false, AcceptsTab = true };

        public HTMLEditor()
        {
            Toolbar1 = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden };
            Toolbar2 = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden };
            _factoryBtnSave = Button("Save", null);
            _factoryBtnCut = Button("Cut", (s, e) => box.Cut());
            _factoryBtnCopy = Button("Copy", (s, e) => box.Copy());
            _factoryBtnPaste = Button("Paste", (s, e) => box.Paste());
            _factoryBtnUndo = Button("Undo", (s, e) => box.Undo());
            _factoryBtnRedo = Button("Redo", (s, e) => box.Redo());
            // The SpellCheck button gets no handler, so clicking it does nothing. SpellChecker and
            // SpellCheckDictionary are only stored and never run, unlike the real editor.
            _factoryBtnSpellCheck = Button("SpellCheck", null);
            FactoryToolbarItems = new FactoryItems(this);
            Controls.Add(box);
            Controls.Add(Toolbar2);
            Controls.Add(Toolbar1);
        }

        ToolStripButton Button(string name, System.EventHandler click)
        {
            var b = new ToolStripButton(name) { Name = "FACTORY_" + name, DisplayStyle = ToolStripItemDisplayStyle.ImageAndText };
            if (click != null) b.Click += click;
            Toolbar1.Items.Add(b);
            return b;
        }

        // a listed item gives its picture and tip to the built-in button of the same name
        public class FactoryItems : Collection<FactoryItem>
        {
            readonly HTMLEditor owner;
            internal FactoryItems(HTMLEditor owner) { this.owner = owner; }
            protected override void InsertItem(int index, FactoryItem item)
            {
                base.InsertItem(index, item);
                if (owner.Toolbar1.Items[item.Name] is ToolStripButton b) { b.Image = item.Image; b.ToolTipText = item.ToolTipText; }
            }
        }

        public ToolStrip Toolbar1 { get; }
        public ToolStrip Toolbar2 { get; }
        public ToolStripButton _factoryBtnCut { get; }
        public ToolStripButton _factoryBtnCopy { get; }
        public ToolStripButton _factoryBtnPaste { get; }
        public ToolStripButton _factoryBtnUndo { get; }
        public ToolStripButton _factoryBtnRedo { get; }
        public ToolStripButton _factoryBtnSave { get; }
        public ToolStripButton _factoryBtnSpellCheck { get; }
        public FactoryItems FactoryToolbarItems { get; }

        public string BackgroundImagePath { get; set; }
        public string BaseUrl { get; set; }
        /// <summary>
        /// BodyColor, BodyStyle and DocumentTitle are only stored. They are never written into
        /// DocumentHtml, so they neither change the text nor show in it.
        /// </summary>
        public Color BodyColor { get; set; }
        public string BodyStyle { get; set; }
        public string Charset { get; set; }
        public new Color DefaultForeColor { get; set; }
        public string DocumentTitle { get; set; }
        public ContextMenuStrip EditorContextMenuStrip { get => box.ContextMenuStrip; set => box.ContextMenuStrip = value; }
        public ContextMenuStrip ToolbarContextMenuStrip { get; set; }
        public Cursor ToolbarCursor { get; set; }
        public string LicenseKey { get; set; }
        public SpellCheckDictionary SpellCheckDictionary { get; } = new SpellCheckDictionary();
        public SpellChecker SpellChecker { get; } = new SpellChecker();

        public ScrollBarVisibility ScrollBars
        {
            get => (ScrollBarVisibility)(int)box.ScrollBars;
            set => box.ScrollBars = value == ScrollBarVisibility.None ? RichTextBoxScrollBars.None : value == ScrollBarVisibility.Horizontal ? RichTextBoxScrollBars.Horizontal
                : value == ScrollBarVisibility.Vertical ? RichTextBoxScrollBars.Vertical : RichTextBoxScrollBars.Both;
        }

        public string DocumentHtml { get => box.Text; set => box.Text = value ?? ""; }

        public string BodyHtml
        {
            get { Match m = Body.Match(box.Text); return m.Success ? m.Groups[2].Value : box.Text; }
            set
            {
                Match m = Body.Match(box.Text);
                box.Text = m.Success ? box.Text.Substring(0, m.Groups[2].Index) + value + box.Text.Substring(m.Groups[3].Index)
                    : "<html><head></head><body>" + value + "</body></html>";
            }
        }

        // the body as plain text: line breaks for block ends, no tags, entities decoded
        public string GetBodyText()
        {
            string s = Regex.Replace(BodyHtml, @"<(script|style)[^>]*>.*?</\1>", "", RegexOptions.IgnoreCase | RegexOptions.Singleline);
            s = Regex.Replace(s, @"\s*\r?\n\s*", " ");
            s = Regex.Replace(s, @"<br[^>]*>|</(p|div|tr|li|h\d)>", "\r\n", RegexOptions.IgnoreCase);
            s = Regex.Replace(s, "<[^>]*>", "");
            return WebUtility.HtmlDecode(s).Trim();
        }

        // inserts at the caret; a caret outside the body moves to the body's end
        public void InsertHtml(string html, bool select)
        {
            Match m = Body.Match(box.Text);
            if (m.Success && (box.SelectionStart < m.Groups[2].Index || box.SelectionStart > m.Groups[3].Index))
                box.Select(m.Groups[3].Index, 0);
            int start = box.SelectionStart;
            box.SelectedText = html;
            if (select) box.Select(start, html.Length);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
