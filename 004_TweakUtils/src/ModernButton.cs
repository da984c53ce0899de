/*
 * A custom-painted button that shows one of three looks from an integer state: a silver face, a
 * light gray face on hover, or a black face with white text while pressed. The mouse overrides set
 * the state and a held flag, then call Invalidate, and OnPaint picks the draw method that matches
 * the state. The held flag keeps the pressed look while the pointer moves with the button down,
 * until OnMouseUp clears it.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Windows.Forms.VisualStyles;

namespace TweakUtils
{
    public class ModernButton : Control
    {
        /// <summary>
        /// Looks: 0 normal, 1 hover, 2 pressed. The mouse handlers only ever assign these three
        /// values.
        /// </summary>
        int state;
        /// <summary>
        /// True from a press until OnMouseUp. OnMouseMove reads it so that dragging while held does
        /// not drop back to the hover look.
        /// </summary>
        bool down;

        System.ComponentModel.IContainer components;

        public ModernButton()
        {
            InitializeComponent();

            // Opaque stops the base class from painting a background, so each Draw method's
            // g.Clear has to fill the whole client area. ResizeRedraw repaints after a resize so
            // the text stays centred.
            SetStyle(ControlStyles.UserPaint | ControlStyles.Opaque | ControlStyles.ResizeRedraw | ControlStyles.StandardClick | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);

            DoubleBuffered = true;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);

            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit;

            if (state == 0)
            {
                // normal
                DrawNormal(e.Graphics);
            }
            if (state == 1)
            {
                // hover
                DrawHover(e.Graphics);
            }
            if (state == 2)
            {
                // pressed
                DrawPressed(e.Graphics);
            }
        }

        public void DrawNormal(Graphics g)
        {
            g.Clear(Color.Silver);

            DrawText(g, false);
        }

        public void DrawHover(Graphics g)
        {
            g.Clear(Color.LightGray);

            DrawText(g, false);
        }

        public void DrawPressed(Graphics g)
        {
            g.Clear(Color.Black);

            DrawText(g, true);
        }

        /// <summary>
        /// Centres Text in the client rectangle both ways. White text is used on the black pressed
        /// face and black text on the two lighter faces.
        /// </summary>
        public void DrawText(Graphics g, bool pressed)
        {
            StringFormat f = new StringFormat(StringFormat.GenericDefault);

            f.Alignment = StringAlignment.Center;

            f.LineAlignment = StringAlignment.Center;

            if (pressed == true)
            {
                g.DrawString(this.Text, this.Font, Brushes.White, this.ClientRectangle, f);
            }
            else g.DrawString(this.Text, this.Font, Brushes.Black, this.ClientRectangle, f);

            f.Dispose();
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);

            // A press takes over from hover, and state 2 stays until OnMouseUp or OnMouseLeave
            // changes it.
            state = 2;

            down = true;

            Invalidate();
        }

        protected override void OnMouseEnter(EventArgs e)
        {
            base.OnMouseEnter(e);

            state = 1;

            Invalidate();
        }

        protected override void OnMouseHover(EventArgs e)
        {
            base.OnMouseHover(e);

            state = 1;

            Invalidate();
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            base.OnMouseLeave(e);

            state = 0;

            Invalidate();
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);

            // While the button is held, moves keep the pressed look; OnMouseUp clears down.
            if (down == false)
            {
                state = 1;

                Invalidate();
            }
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);

            // The pointer is still over the control after a release, so the hover look comes back
            // rather than the normal one.
            state = 1;

            down = false;

            Invalidate();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null)) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
        }
    }
}
