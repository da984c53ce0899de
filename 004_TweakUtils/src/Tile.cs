/*
 * A Windows Forms control that paints a flat tile with a caption and an optional small icon, and
 * shades itself in response to the mouse. The SizeMode property picks one of four preset sizes and
 * copies it into the control's Size. The mouse overrides keep a three-way state and a held-button
 * flag, and each change calls Invalidate. OnPaint then redraws the tile in layers: background,
 * text, image, and last the hover tint or the pressed outline.
 */
using System;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Drawing;
using System.Drawing.Design;
using System.Drawing.Imaging;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace TweakUtils
{
    /// <summary>
    /// Metro Windows 8 Tile
    /// </summary>
    [ToolboxBitmap(typeof(Button))]
    public class Tile : Control
    {
        /// <summary>
        /// Mouse states
        /// </summary>
        public enum MouseState : int
        {
            Normal,
            Hover,
            Pressed
        }
        /// <summary>
        /// Current visual state that OnPaint reads; only the mouse overrides change it.
        /// </summary>
        MouseState mState = MouseState.Normal;
        /// <summary>
        /// True from OnMouseDown until OnMouseUp, so OnMouseMove keeps the Pressed look while the
        /// button is held instead of falling back to Hover.
        /// </summary>
        bool down = false;

        /// <summary>
        /// Size of the Tile
        /// </summary>
        public Size Small = new Size(56, 56);
        /// <summary>
        /// The SizeMode setter copies one of these into Size, so changing a field affects later
        /// SizeMode assignments but not the tile's current size.
        /// </summary>
        public Size Medium = new Size(120, 120);
        public Size Wide = new Size(246, 120);
        public Size Large = new Size(246, 246);
        public enum TileSize : int
        {
            Small,
            Medium,
            Wide,
            Large
        }
        /// <summary>
        /// Starts as Medium to match the constructor's Size = Medium.
        /// </summary>
        TileSize tSize = TileSize.Medium;

        /// <summary>
        /// Icon/Background for the Tile
        /// </summary>
        public Bitmap _image;

        private System.ComponentModel.IContainer components = null;

        #region Constructors

        public Tile()
        {
            InitializeComponent();
            // With Opaque set the base class paints no background, so DrawBackground's Clear must
            // cover the whole area. ResizeRedraw repaints on every resize, so the bottom-anchored
            // text and centred image follow the new size.
            SetStyle(ControlStyles.UserPaint | ControlStyles.Opaque | ControlStyles.ResizeRedraw | ControlStyles.StandardClick | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            this.DoubleBuffered = true;
            this.Size = Medium;
            this.Cursor = Cursors.Default;
            this.BackColor = SystemColors.HotTrack;
            this.ForeColor = Color.White;
        }

        #endregion

        #region Paint Events

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);

            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit;
            e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;

            // Clear runs first to erase the previous frame, and the overlays run last so the hover
            // tint also lightens the text and image.
            this.DrawBackground(e.Graphics);
            this.DrawText(e.Graphics);
            this.DrawImage(e.Graphics);

            if (mState == MouseState.Hover) this.DrawHover(e.Graphics);
            if (mState == MouseState.Pressed) this.DrawPressed(e.Graphics);
        }

        private void DrawBackground(Graphics g)
        {
            g.Clear(this.BackColor);
        }

        private void DrawHover(Graphics g)
        {
            // Alpha 40 out of 255 gives a faint white wash over the tile's colour.
            SolidBrush hoverBrush = new SolidBrush(Color.FromArgb(40, Color.White));
            g.FillRectangle(hoverBrush, this.ClientRectangle);            
            hoverBrush.Dispose();
        }

        private void DrawPressed(Graphics g)
        {
            Pen pressedOutline = new Pen(Color.FromArgb(0, 76, 153), 5);
            // Width - 1 and Height - 1 keep the right and bottom edges inside the client area; the
            // 5-pixel pen is centred on the path, so part of its width is clipped at the edges.
            g.DrawRectangle(pressedOutline, 0, 0, this.Width - 1, this.Height - 1);
            pressedOutline.Dispose();
            
        }

        private void DrawText(Graphics g)
        {
            // The measured height anchors the caption bottom-left: on a Medium tile (height 120)
            // with text 17 high, y = 120 - (17 + 5) = 98 and x = 8. Small tiles show no caption.
            SizeF textSZ = g.MeasureString(this.Text, this.Font);          
            if (this.SizeMode != TileSize.Small)
            {
                SolidBrush txt = new SolidBrush(this.ForeColor);
                g.DrawString(this.Text, this.Font, txt, new Point(8, this.Height - (int)(textSZ.Height + 5)));
                txt.Dispose();
            }
        }

        private void DrawImage(Graphics g)
        {
            if (this.Image == null)
                return;
            // Images wider than 64 pixels are skipped; narrower ones are drawn unscaled, centred
            // horizontally and raised by 20 pixels of the height. For example, a 48-pixel image on
            // a Medium tile gives x = (120 - 48) / 2 = 36 and y = (120 - 68) / 2 = 26.
            if (Image.Width <= 64)
            {
                Point imgPos = new Point((int)Math.Round(((this.Width - Image.Width) / 2f)), (int)Math.Round(((this.Height - (Image.Height + 20)) / 2f)));            
                g.DrawImageUnscaled(Image, imgPos);
            }
        }

        #endregion

        #region Properties

        /// <summary>
        /// Size of the tile
        /// </summary>
        [Category("Layout")]
        public TileSize SizeMode
        {
            get { return tSize; }
            set
            {
                // Each branch sets both Size and the stored mode; a value outside the four named
                // members matches none, so size and mode stay as they were.
                if (value == TileSize.Small)
                {
                    this.Size = Small;
                    tSize = value;
                }
                if (value == TileSize.Medium)
                {
                    this.Size = Medium;
                    tSize = value;
                }
                if (value == TileSize.Wide)
                {
                    this.Size = Wide;
                    tSize = value;
                }
                if (value == TileSize.Large)
                {
                    this.Size = Large;
                    tSize = value;
                }
            }
        }

        /// <summary>
        /// Image for the Tile
        /// </summary>
        [Category("Appearance")]
        public Bitmap Image
        {
            get { return _image; }
            // Invalidate makes the new image show at once; this control's Dispose does not dispose
            // the bitmap.
            set { _image = value; this.Invalidate(); }
        }

        #endregion

        #region Mouse States

   
        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            this.mState = MouseState.Pressed;
            this.down = true;
            this.Invalidate();
        }

        protected override void OnMouseEnter(EventArgs e)
        {
            base.OnMouseEnter(e);
            mState = MouseState.Hover;
            this.Invalidate();
        }

        protected override void OnMouseHover(EventArgs e)
        {
            // Repeats the Hover state set on enter and repaints.
            base.OnMouseHover(e);
            mState = MouseState.Hover;
            this.Invalidate();
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            base.OnMouseLeave(e);
            // Leaving always shows Normal but leaves down as it is, so a move after re-entering
            // with the button still held shows Pressed again.
            mState = MouseState.Normal;
            this.Invalidate();
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (this.down == true)
            {
                this.mState = MouseState.Pressed;
            }
            else
            {
                this.mState = MouseState.Hover;
            }
            this.Invalidate();
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            // Releasing shows Hover and clears down, so later moves also show Hover.
            this.mState = MouseState.Hover;
            this.down = false;
            this.Invalidate();
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            // The caption is drawn by DrawText, so a text change needs a repaint.
            this.Invalidate();
        }

        protected override void Dispose(bool disposing)
        {
            // InitializeComponent creates no container, so components stays null and only the base
            // disposal runs.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.SuspendLayout();
            // 
            // Tile
            // 
            this.ResumeLayout(false);
        }

        #endregion

    }
}
