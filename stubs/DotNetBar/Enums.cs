// Stand-in for DevComponents.DotNetBar : the enums and style holders EMP's forms set (stored; the look is plain WinForms).
using System;
using System.Drawing;

namespace DevComponents.DotNetBar
{
    public enum eBarType { Toolbar, StatusBar, MenuBar }
    [Flags] public enum eBorderSide { None = 0, Left = 1, Right = 2, Top = 4, Bottom = 8 }
    public enum eBorderType { None, SingleLine, RaisedInner }
    public enum eButtonColor { Default, BlueOrb, OrangeWithBackground }
    public enum eButtonStyle { Default, ImageAndText, TextOnlyAlways }
    public enum eButtonTextAlignment { Center, Left }
    public enum eColorSchemePart { None, PanelText, PanelBorder, PanelBackground, PanelBackground2, ItemText, BarBackground, BarBackground2, BarDockedBorder }
    public enum eDockSide { None, Document }
    /// <summary>
    /// DotNetBar's own eDotNetBarStyle has more members, such as Office2003 and VS2005. Any member
    /// not listed here cannot be set against this stub.
    /// </summary>
    public enum eDotNetBarStyle { Office2000, OfficeXP, Office2007 }
    public enum eGrabHandleStyle { None, ResizeHandle }
    public enum eHotTrackingStyle { Default, Image }
    public enum eImagePosition { Left, Top }
    public enum eItemAlignment { Near, Far }
    public enum eOrientation { Horizontal, Vertical }
    public enum eStyleBackgroundImage { Stretch, TopLeft }
    public enum eStyleBorderType { None, Etched }
    public enum eStyleTextAlignment { Near, Center }
    public enum eTabLayoutType { Fixed, FixedWithNavigationBox }
    public enum eTabStripAlignment { Top, Bottom }
    public enum eTabStripStyle { VS2005, Office2007Document }
    public enum eWizardPageChangeSource { Code, NextButton, BackButton }

    // style holders: the designers write them, nothing reads them back
    public class ColorEx { public Color Color { get; set; } public eColorSchemePart ColorSchemePart { get; set; } }

    public class ItemStyle
    {
        public StringAlignment Alignment { get; set; }
        public ColorEx BackColor1 { get; } = new ColorEx();
        public ColorEx BackColor2 { get; } = new ColorEx();
        public ColorEx BorderColor { get; } = new ColorEx();
        public ColorEx ForeColor { get; } = new ColorEx();
        public eBorderType Border { get; set; }
        public eBorderSide BorderSide { get; set; }
        public int GradientAngle { get; set; }
        public int MarginLeft { get; set; }
    }

    public class ElementStyle
    {
        public string Class { get; set; }
        public Color BackColor { get; set; }
        public int BackColorGradientAngle { get; set; }
        public eStyleBackgroundImage BackgroundImagePosition { get; set; }
        public eStyleBorderType BorderBottom { get; set; }
        public eStyleBorderType BorderTop { get; set; }
        public int BorderBottomWidth { get; set; }
        public int BorderLeftWidth { get; set; }
        public int BorderRightWidth { get; set; }
        public int BorderTopWidth { get; set; }
        public Color BorderColor { get; set; }
        public Color BorderTopColor { get; set; }
        public eStyleTextAlignment TextAlignment { get; set; }
        public eColorSchemePart TextColorSchemePart { get; set; }
    }
}

namespace DevComponents.DotNetBar.Rendering
{
    /// <summary>
    /// DotNetBar's eOffice2007ColorScheme has more schemes, such as VistaGlass. This stub has only
    /// these three.
    /// </summary>
    public enum eOffice2007ColorScheme { Blue, Black, Silver }
}
