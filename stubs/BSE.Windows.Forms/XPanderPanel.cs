// Stand-in for BSE.Windows.Forms, the third-party XPander panel library (no package registry serves it).
// Written from the program's calls only: XPanderPanelList, XPanderPanel (caption, Expand, Controls, CustomColors, Click,
// PanelExpanding) and XPanderStateChangeEventArgs. The panels really expand and collapse.
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace BSE.Windows.Forms
{
    /// <summary>
    /// Stacks its XPanderPanels top to bottom in Controls order: a collapsed panel shows only its caption, the expanded
    /// panels share the rest of the height.
    /// </summary>
    public class XPanderPanelList : Panel
    {
        protected override void OnLayout(LayoutEventArgs levent)
        {
            base.OnLayout(levent);
            int open = 0, rest = ClientSize.Height;
            foreach (Control c in Controls)
            {
                rest -= XPanderPanel.CaptionHeight;
                if (((XPanderPanel)c).Expand) open++;
            }
            int y = 0;
            foreach (Control c in Controls)
            {
                int h = XPanderPanel.CaptionHeight + (((XPanderPanel)c).Expand ? Math.Max(rest, 0) / open : 0);
                c.SetBounds(0, y, ClientSize.Width, h);
                y += h;
            }
        }
    }

    /// <summary>
    /// A captioned panel. Clicking a collapsed caption raises Click, then PanelExpanding; if the handler left the panel
    /// collapsed, it expands and its sibling panels collapse.
    /// </summary>
    public class XPanderPanel : Panel
    {
        public const int CaptionHeight = 25;
        private bool expand;
        private bool over, down;

        public XPanderPanel()
        {
            CustomColors = new CustomXPanderPanelColors(this);
            Padding = new Padding(0, CaptionHeight, 0, 0);
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint, true);
        }

        public event EventHandler<XPanderStateChangeEventArgs> PanelExpanding;

        public CustomXPanderPanelColors CustomColors { get; private set; }

        /// <summary>
        /// The caption.
        /// </summary>
        [System.ComponentModel.Browsable(true)]
        public override string Text
        {
            get { return base.Text; }
            set { base.Text = value; Invalidate(); }
        }

        public bool Expand
        {
            get { return expand; }
            set
            {
                if (expand == value) return;
                expand = value;
                if (Parent != null) Parent.PerformLayout();
                Invalidate();
            }
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            if (e.Y >= CaptionHeight || expand) return;
            if (PanelExpanding != null) PanelExpanding(this, new XPanderStateChangeEventArgs(true));
            if (expand || Parent == null) return;
            foreach (Control c in Parent.Controls)
            {
                XPanderPanel p = c as XPanderPanel;
                if (p != null && p != this) p.Expand = false;
            }
            Expand = true;
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            SetState(e.Y < CaptionHeight, down);
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            base.OnMouseLeave(e);
            SetState(false, false);
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            SetState(over, e.Y < CaptionHeight && e.Button == MouseButtons.Left);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            SetState(over, false);
        }

        private void SetState(bool over, bool down)
        {
            if (this.over == over && this.down == down) return;
            this.over = over; this.down = down;
            Invalidate(new Rectangle(0, 0, Width, CaptionHeight));
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            CustomXPanderPanelColors c = CustomColors;
            Graphics g = e.Graphics;
            using (Brush b = new SolidBrush(Pick(c.BackColor, SystemColors.Window)))
                g.FillRectangle(b, 0, CaptionHeight, Width, Height - CaptionHeight);
            Rectangle cap = new Rectangle(0, 0, Width, CaptionHeight);
            if (down) FillCaption(g, cap, c.CaptionPressedGradientBegin, c.CaptionPressedGradientMiddle, c.CaptionPressedGradientEnd);
            else if (over) FillCaption(g, cap, c.CaptionSelectedGradientBegin, c.CaptionSelectedGradientMiddle, c.CaptionSelectedGradientEnd);
            else if (expand) FillCaption(g, cap, c.CaptionCheckedGradientBegin, c.CaptionCheckedGradientMiddle, c.CaptionCheckedGradientEnd);
            else FillCaption(g, cap, c.CaptionGradientBegin, c.CaptionGradientMiddle, c.CaptionGradientEnd);
            using (Pen p = new Pen(Pick(c.InnerBorderColor, SystemColors.ControlLightLight)))
                g.DrawLine(p, 1, 1, Width - 2, 1);
            using (Pen p = new Pen(Pick(c.BorderColor, SystemColors.ControlDark)))
            {
                g.DrawRectangle(p, 0, 0, Width - 1, Height - 1);
                g.DrawLine(p, 0, CaptionHeight - 1, Width, CaptionHeight - 1);
            }
            using (Font f = new Font(Font, FontStyle.Bold))
                TextRenderer.DrawText(g, Text, f, new Rectangle(8, 0, Width - 30, CaptionHeight), ForeColor,
                    TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
            // A small arrow at the right: down when collapsed, up when expanded.
            int x = Width - 16, y = CaptionHeight / 2;
            Point[] arrow = expand ? new[] { new Point(x - 4, y + 2), new Point(x + 4, y + 2), new Point(x, y - 2) }
                                   : new[] { new Point(x - 4, y - 2), new Point(x + 4, y - 2), new Point(x, y + 2) };
            using (Brush b = new SolidBrush(ForeColor)) g.FillPolygon(b, arrow);
            base.OnPaint(e);
        }

        private static void FillCaption(Graphics g, Rectangle r, Color begin, Color middle, Color end)
        {
            using (LinearGradientBrush b = new LinearGradientBrush(r, Color.White, Color.White, LinearGradientMode.Vertical))
            {
                ColorBlend blend = new ColorBlend();
                blend.Colors = new[] { Pick(begin, SystemColors.ControlLightLight), Pick(middle, SystemColors.Control), Pick(end, SystemColors.ControlDark) };
                blend.Positions = new[] { 0f, 0.5f, 1f };
                b.InterpolationColors = blend;
                g.FillRectangle(b, r);
            }
        }

        private static Color Pick(Color c, Color unset)
        {
            return c.IsEmpty ? unset : c;
        }
    }

    /// <summary>
    /// The panel's colours; Color.Empty keeps the system colour. Setting one repaints the panel.
    /// </summary>
    public class CustomXPanderPanelColors
    {
        private readonly Control owner;
        private Color backColor, borderColor, innerBorderColor, flatBegin, flatEnd;
        private Color capBegin, capMiddle, capEnd, checkedBegin, checkedMiddle, checkedEnd;
        private Color pressedBegin, pressedMiddle, pressedEnd, selectedBegin, selectedMiddle, selectedEnd;

        public CustomXPanderPanelColors(Control owner) { this.owner = owner; }

        public Color BackColor { get { return backColor; } set { Set(ref backColor, value); } }
        public Color BorderColor { get { return borderColor; } set { Set(ref borderColor, value); } }
        public Color InnerBorderColor { get { return innerBorderColor; } set { Set(ref innerBorderColor, value); } }
        /// <summary>
        /// FlatCaptionGradientBegin and FlatCaptionGradientEnd are stored here, but OnPaint in this
        /// stub never reads them, so setting them only repaints the panel and changes nothing that
        /// is drawn. The library uses these two colours to paint captions in its flat caption
        /// style.
        /// </summary>
        public Color FlatCaptionGradientBegin { get { return flatBegin; } set { Set(ref flatBegin, value); } }
        public Color FlatCaptionGradientEnd { get { return flatEnd; } set { Set(ref flatEnd, value); } }
        public Color CaptionGradientBegin { get { return capBegin; } set { Set(ref capBegin, value); } }
        public Color CaptionGradientMiddle { get { return capMiddle; } set { Set(ref capMiddle, value); } }
        public Color CaptionGradientEnd { get { return capEnd; } set { Set(ref capEnd, value); } }
        public Color CaptionCheckedGradientBegin { get { return checkedBegin; } set { Set(ref checkedBegin, value); } }
        public Color CaptionCheckedGradientMiddle { get { return checkedMiddle; } set { Set(ref checkedMiddle, value); } }
        public Color CaptionCheckedGradientEnd { get { return checkedEnd; } set { Set(ref checkedEnd, value); } }
        public Color CaptionPressedGradientBegin { get { return pressedBegin; } set { Set(ref pressedBegin, value); } }
        public Color CaptionPressedGradientMiddle { get { return pressedMiddle; } set { Set(ref pressedMiddle, value); } }
        public Color CaptionPressedGradientEnd { get { return pressedEnd; } set { Set(ref pressedEnd, value); } }
        public Color CaptionSelectedGradientBegin { get { return selectedBegin; } set { Set(ref selectedBegin, value); } }
        public Color CaptionSelectedGradientMiddle { get { return selectedMiddle; } set { Set(ref selectedMiddle, value); } }
        public Color CaptionSelectedGradientEnd { get { return selectedEnd; } set { Set(ref selectedEnd, value); } }

        private void Set(ref Color field, Color value)
        {
            field = value;
            owner.Invalidate();
        }
    }

    public class XPanderStateChangeEventArgs : EventArgs
    {
        public XPanderStateChangeEventArgs(bool expand) { Expand = expand; }

        /// <summary>
        /// The state the panel is changing to.
        /// </summary>
        public bool Expand { get; private set; }
    }
}
