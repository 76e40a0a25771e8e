// Stands in for DotNetBar's controls (DevComponents.DotNetBar and .Controls): only what CauHinhJX's form uses,
// built on WinForms' own controls. Style values are kept but change nothing visible.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public enum eButtonColor { Flat, Orange, OrangeWithBackground, BlueWithBackground, BlueOrange }
    public enum eColorSchemePart { PanelBackground, PanelBackground2, PanelBorder, PanelText, ItemText, ItemPressedText, ItemPressedBorder, ItemPressedBackground, ItemPressedBackground2, BarBackground, BarBackground2, BarDockedBorder }
    public enum eStyleBorderType { None, Solid }
    public enum eCornerType { Square, Rounded }
    public enum eStyleTextAlignment { Near, Center }
    public enum eDotNetBarStyle { Office2007 }
    public enum eBorderType { None, SingleLine }
    [Flags] public enum eBorderSide { None = 0, Left = 1, Right = 2, Top = 4, Bottom = 8 }
    public enum eTabLayoutType { FixedWithNavigationBox }

    public class ColorEx { public Color Color { get; set; } }

    public class ElementStyle
    {
        public string Class { get; set; }
        public Color BackColor { get; set; }
        public ColorEx BackColor1 { get; } = new ColorEx();
        public ColorEx BackColor2 { get; } = new ColorEx();
        public ColorEx BorderColor { get; } = new ColorEx();
        public eColorSchemePart BackColorSchemePart { get; set; }
        public eColorSchemePart BackColor2SchemePart { get; set; }
        public eColorSchemePart BorderColorSchemePart { get; set; }
        public eColorSchemePart BorderTopColorSchemePart { get; set; }
        public eColorSchemePart TextColorSchemePart { get; set; }
        public int BackColorGradientAngle { get; set; }
        public int GradientAngle { get; set; }
        public eStyleBorderType BorderTop { get; set; }
        public eStyleBorderType BorderBottom { get; set; }
        public eStyleBorderType BorderLeft { get; set; }
        public eStyleBorderType BorderRight { get; set; }
        public int BorderTopWidth { get; set; }
        public int BorderBottomWidth { get; set; }
        public int BorderLeftWidth { get; set; }
        public int BorderRightWidth { get; set; }
        public eBorderType Border { get; set; }
        public eBorderSide BorderSide { get; set; }
        public int CornerDiameter { get; set; }
        public eCornerType CornerType { get; set; }
        public eStyleTextAlignment TextAlignment { get; set; }
        public eStyleTextAlignment TextLineAlignment { get; set; }
    }

    public class ButtonX : Button
    {
        public eButtonColor ColorTable { get; set; }
        public Size ImageFixedSize { get; set; }
    }

    public class LabelX : Label { }

    public class TabItem : Component
    {
        public TabItem(IContainer container) { container.Add(this); }
        public string Name { get; set; }
        public string Text { get; set; }
        public Icon Icon { get; set; }
        public Control AttachedControl { get; set; }
    }

    public class TabControlPanel : Panel
    {
        public ElementStyle Style { get; } = new ElementStyle();
        public TabItem TabItem { get; set; }
    }

    // A strip of tabs (one per item of Tabs, in order) above the panels; a click shows that item's panel only.
    public class TabControl : Control, ISupportInitialize
    {
        const int StripHeight = 28;
        int selected;

        public TabControl() { SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true); }

        public List<TabItem> Tabs { get; } = new List<TabItem>();
        public Font SelectedTabFont { get; set; }
        /// <summary>
        /// Only stored: dragging never moves a tab here, unlike DotNetBar, where setting this lets
        /// the user drag tabs into a new order.
        /// </summary>
        public bool CanReorderTabs { get; set; }
        /// <summary>
        /// Only stored: the strip is always a plain row of tabs with no navigation box, unlike
        /// DotNetBar, which draws that box for FixedWithNavigationBox.
        /// </summary>
        public eTabLayoutType TabLayoutType { get; set; }

        public int SelectedTabIndex
        {
            get { return selected; }
            set
            {
                selected = value;
                for (int i = 0; i < Tabs.Count; i++)
                    if (Tabs[i].AttachedControl != null) Tabs[i].AttachedControl.Visible = i == value;
                Invalidate();
            }
        }

        public override Rectangle DisplayRectangle
        {
            get { return new Rectangle(0, StripHeight, ClientSize.Width, Math.Max(0, ClientSize.Height - StripHeight)); }
        }

        public void BeginInit() { }
        public void EndInit() { SelectedTabIndex = selected; }

        Rectangle TabBounds(int index)
        {
            int x = 0;
            for (int i = 0; ; i++)
            {
                int width = TextRenderer.MeasureText(Tabs[i].Text, SelectedTabFont ?? Font).Width + (Tabs[i].Icon != null ? 30 : 12);
                if (i == index) return new Rectangle(x, 2, width, StripHeight - 2);
                x += width;
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            for (int i = 0; i < Tabs.Count; i++)
            {
                Rectangle r = TabBounds(i);
                e.Graphics.FillRectangle(i == selected ? SystemBrushes.Window : SystemBrushes.Control, r);
                e.Graphics.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height);
                if (Tabs[i].Icon != null) { e.Graphics.DrawIcon(Tabs[i].Icon, new Rectangle(r.X + 6, r.Y + (r.Height - 16) / 2, 16, 16)); r.X += 18; r.Width -= 18; }
                TextRenderer.DrawText(e.Graphics, Tabs[i].Text, i == selected ? SelectedTabFont ?? Font : Font, r, ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
            }
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            for (int i = 0; i < Tabs.Count; i++)
                if (TabBounds(i).Contains(e.Location)) SelectedTabIndex = i;
            base.OnMouseDown(e);
        }
    }
}

namespace DevComponents.DotNetBar.Controls
{
    // Shows its Text (if any) as a title; the children sit in an inner panel below it, so their Location counts from under the title.
    public class GroupPanel : Panel
    {
        readonly Panel inner = new Panel();

        public GroupPanel()
        {
            inner.Dock = DockStyle.Fill;
            Controls.Add(inner);
            SetStyle(ControlStyles.ResizeRedraw, true);
        }

        public ElementStyle Style { get; } = new ElementStyle();
        public Color CanvasColor { get; set; }
        public eDotNetBarStyle ColorSchemeStyle { get; set; }

        public override Rectangle DisplayRectangle
        {
            get { return new Rectangle(1, TitleHeight, Math.Max(0, ClientSize.Width - 2), Math.Max(0, ClientSize.Height - TitleHeight - 1)); }
        }

        int TitleHeight { get { return string.IsNullOrEmpty(Text) ? 1 : 20; } }

        // The inner panel takes its size at once (not at the next layout), so that children anchor against their true container.
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); inner.Bounds = DisplayRectangle; }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); inner.Bounds = DisplayRectangle; Invalidate(); }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1);
            TextRenderer.DrawText(e.Graphics, Text, Font, new Rectangle(4, 0, Width - 8, TitleHeight), ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
        }

        protected override ControlCollection CreateControlsInstance() { return new ChildCollection(this); }

        class ChildCollection : ControlCollection
        {
            public ChildCollection(GroupPanel owner) : base(owner) { }

            public override void Add(Control value)
            {
                GroupPanel owner = (GroupPanel)Owner;
                if (value == owner.inner) base.Add(value); else owner.inner.Controls.Add(value);
            }
        }
    }

    // A TextBox that shows WatermarkText (a grey label over it) while it is empty and unfocused.
    public class TextBoxX : TextBox
    {
        readonly Label watermark = new Label { Dock = DockStyle.Fill, ForeColor = SystemColors.GrayText };

        public TextBoxX()
        {
            Controls.Add(watermark);
            watermark.Click += delegate { Focus(); };
        }

        public ElementStyle Border { get; } = new ElementStyle();
        public string WatermarkText { get { return watermark.Text; } set { watermark.Text = value; } }

        void ShowWatermark(bool focused) { watermark.Visible = !focused && TextLength == 0; }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); ShowWatermark(Focused); }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); ShowWatermark(true); }
        protected override void OnLostFocus(EventArgs e) { base.OnLostFocus(e); ShowWatermark(false); }
    }

    // Owner-drawn: draws each item's text (through DisplayMember) itself.
    public class ComboBoxEx : ComboBox
    {
        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            e.DrawBackground();
            if (e.Index >= 0) TextRenderer.DrawText(e.Graphics, GetItemText(Items[e.Index]), Font, e.Bounds, e.ForeColor, TextFormatFlags.VerticalCenter);
            e.DrawFocusRectangle();
            base.OnDrawItem(e);
        }
    }

    public class DataGridViewX : DataGridView { }
}
