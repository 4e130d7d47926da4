// Stand-in for LT.WinForm.ImageButton, a third-party skinned image button (no package registry serves it).
// Written from the program's calls only. Its full type name stays LT.WinForm.ImageButton.ImageButton, because LoadQX
// finds the buttons by that string.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace LT.WinForm.ImageButton
{
    /// <summary>
    /// A button drawn from images: ButtonImage at rest, MouseOverImage under the mouse, MouseClickImage while pressed
    /// (each falling back to ButtonImage), with ButtonText centred on it. Disabled, it shows ButtonImage greyed.
    /// </summary>
    public class ImageButton : Control
    {
        public delegate void ClickEventHandler(object sender, EventArgs e);

        public new event ClickEventHandler Click;

        private Image buttonImage, mouseOverImage, mouseClickImage;
        private string buttonText = "";
        private bool over, down;

        public ImageButton()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint
                | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
        }

        public Image ButtonImage { get { return buttonImage; } set { buttonImage = value; Invalidate(); } }
        public Image MouseOverImage { get { return mouseOverImage; } set { mouseOverImage = value; Invalidate(); } }
        public Image MouseClickImage { get { return mouseClickImage; } set { mouseClickImage = value; Invalidate(); } }
        public string ButtonText { get { return buttonText; } set { buttonText = value; Invalidate(); } }

        protected override void OnMouseEnter(EventArgs e) { base.OnMouseEnter(e); over = true; Invalidate(); }
        protected override void OnMouseLeave(EventArgs e) { base.OnMouseLeave(e); over = down = false; Invalidate(); }
        protected override void OnMouseDown(MouseEventArgs e) { base.OnMouseDown(e); down = e.Button == MouseButtons.Left; Invalidate(); }
        protected override void OnMouseUp(MouseEventArgs e) { base.OnMouseUp(e); down = false; Invalidate(); }
        protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); Invalidate(); }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            if (Click != null) Click(this, e);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Image img = !Enabled ? buttonImage : down ? (mouseClickImage ?? buttonImage) : over ? (mouseOverImage ?? buttonImage) : buttonImage;
            if (img != null) e.Graphics.DrawImage(img, ClientRectangle);
            if (!Enabled)
            {
                using (Brush b = new SolidBrush(Color.FromArgb(128, SystemColors.Control)))
                    e.Graphics.FillRectangle(b, ClientRectangle);
            }
            TextRenderer.DrawText(e.Graphics, buttonText, Font, ClientRectangle, Enabled ? ForeColor : SystemColors.GrayText,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
            base.OnPaint(e);
        }
    }
}
