// Stand-in for DevComponents.DotNetBar : ButtonX, LabelX, the reflection controls and BalloonTip as plain WinForms controls.
using System.ComponentModel;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public class ButtonX : Button
    {
        // a menu of its own: Mono's drop-down of an item that sits on no strip fails to paint
        readonly ContextMenuStrip popup = new ContextMenuStrip();
        ToolTip tip;
        string tooltip;

        public ToolStripItemCollection SubItems => popup.Items;

        // a click opens the sub-items
        public bool AutoExpandOnClick { get; set; }
        protected override void OnClick(System.EventArgs e) { base.OnClick(e); if (AutoExpandOnClick) Expanded = true; }

        // opens the sub-items as a menu under the button
        public bool Expanded
        {
            get => popup.Visible;
            set { if (!value) popup.Close(); else if (popup.Items.Count > 0) popup.Show(this, new Point(0, Height)); }
        }

        public eButtonTextAlignment TextAlignment
        {
            get => TextAlign == ContentAlignment.MiddleLeft ? eButtonTextAlignment.Left : eButtonTextAlignment.Center;
            set
            {
                bool left = value == eButtonTextAlignment.Left;
                TextAlign = left ? ContentAlignment.MiddleLeft : ContentAlignment.MiddleCenter;
                ImageAlign = TextAlign;
                TextImageRelation = left ? TextImageRelation.ImageBeforeText : TextImageRelation.Overlay;
            }
        }

        public string Tooltip
        {
            get => tooltip;
            set { tooltip = value; (tip = tip ?? new ToolTip()).SetToolTip(this, value); }
        }

        // Mono leaves out a caption taller than the button's inner area; ButtonX draws it clipped
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (TextRenderer.MeasureText(Text, Font).Height > ClientSize.Height - 8)
                TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, Enabled ? ForeColor : SystemColors.GrayText,
                    TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine);
        }
    }

    // DotNetBar labels take text markup (<b>, <font ...>); shown here as plain text
    public class LabelX : Label
    {
        public StringAlignment TextLineAlignment { get; set; }
        public bool WordWrap { get; set; }
        public override string Text { get => base.Text; set => base.Text = value == null ? null : Regex.Replace(value, "<[^>]*>", ""); }
    }

    public class BalloonTip : Component
    {
        readonly ToolTip tip = new ToolTip();
        public BalloonTip() { }
        public BalloonTip(IContainer container) { container.Add(this); }
        public void SetBalloonText(Control ctl, string text) => tip.SetToolTip(ctl, text);
    }
}

namespace DevComponents.DotNetBar.Controls
{
    public class ReflectionLabel : Label
    {
        public override string Text { get => base.Text; set => base.Text = value == null ? null : Regex.Replace(value, "<[^>]*>", ""); }
    }

    public class ReflectionImage : PictureBox { }
}
