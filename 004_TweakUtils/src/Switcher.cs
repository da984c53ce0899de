/*
 * A two-state toggle control painted as a white area with a dark gray border, a middle panel, and
 * a black knob. In the Left state the middle panel is dark gray; in the Right state it uses
 * BackColor and the knob sits against the right edge. A translucent white wash lightens the middle
 * panel while the pointer is over the control. A click or double click flips SwitcherState, which
 * repaints, and then raises StateChanged.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace TweakUtils
{
    [DefaultEvent("StateChanged")]
    public class Switcher : Control
    {
        private SwitchState sState;
        /// <summary>
        /// Set by mouse hover and move, and cleared on leave. DrawMiddle reads it to add the white
        /// wash.
        /// </summary>
        private bool hover;
        /// <summary>
        /// Left edge of the knob in the Left state. DrawSwitcher reads it as the knob's x position.
        /// </summary>
        private int loc;
        /// <summary>
        /// Knob width in pixels. It is also how far the Right-state knob sits from the right edge.
        /// </summary>
        private int sWidth = 15;

        private System.ComponentModel.IContainer components;

        public event EventHandler StateChanged;

        public Switcher()
        {
            InitializeComponent();
            SetStyle(ControlStyles.UserPaint | ControlStyles.SupportsTransparentBackColor | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);

            // The order matters: each step paints over the one before, so the knob ends up on top
            // of the middle panel and the wash.
            DrawBackground(e.Graphics);
            DrawMiddle(e.Graphics);
            DrawSwitcher(e.Graphics);
        }

        public void DrawBackground(Graphics g)
        {
            g.Clear(Color.White);

            // The 6-pixel pen is centred on the rectangle's edge, so only its inner half falls
            // inside the control. The middle panel, inset by 4 pixels, is drawn over part of that
            // border.
            using (Pen border = new Pen(Color.DarkGray, 6))
                g.DrawRectangle(border, 0, 0, this.Width, this.Height);
        }

        public void DrawMiddle(Graphics g)
        {
            if (SwitcherState == SwitchState.Left) {
                g.FillRectangle(Brushes.DarkGray, 4, 4, this.Width - 8, this.Height - 8);
            } else {
                using (SolidBrush middle = new SolidBrush(this.BackColor))
                    g.FillRectangle(middle, 4, 4, this.Width - 8, this.Height - 8);
            }

            if (hover == true)
            {
                // Alpha 50 out of 255 lightens whichever middle colour the current state painted.
                using (SolidBrush wash = new SolidBrush(Color.FromArgb(50, Color.White)))
                    g.FillRectangle(wash, 4, 4, this.Width - 8, this.Height - 8);
            }
        }

        public void DrawSwitcher(Graphics g)
        {
            if (SwitcherState == SwitchState.Left)
            {
                g.FillRectangle(Brushes.Black, loc, 0, SwitcherWidth, this.Height);
            }
            else g.FillRectangle(Brushes.Black, this.Width - SwitcherWidth, 0, SwitcherWidth, this.Height);
        }

        public int SwitcherWidth
        {
            set
            {
                sWidth = value;
                Invalidate();
            }

            get
            {
                return sWidth;
            }
        }

        public SwitchState SwitcherState
        {
            set
            {
                sState = value;
                // Invalidate rather than Refresh, so the repaint waits for the next paint message.
                Invalidate();
            }

            get
            {
                return sState;
            }
        }

        protected override void OnMouseHover(EventArgs e)
        {
            base.OnMouseHover(e);

            hover = true;

            Invalidate();
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);

            hover = true;

            Invalidate();
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            base.OnMouseLeave(e);

            hover = false;

            Invalidate();
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);

            // The state is set through the property so the control repaints. StateChanged is
            // raised after the change, so handlers read the new state.
            if (SwitcherState == SwitchState.Left)
            {
                SwitcherState = SwitchState.Right;
            }
            else SwitcherState = SwitchState.Left;

            if (StateChanged != null)
                StateChanged(this, new EventArgs());
        }

        protected override void OnMouseDoubleClick(MouseEventArgs e)
        {
            base.OnMouseDoubleClick(e);

            // A double click toggles the state too and raises StateChanged again, in the same way
            // as OnMouseClick.
            if (SwitcherState == SwitchState.Left)
            {
                SwitcherState = SwitchState.Right;
            }
            else SwitcherState = SwitchState.Left;

            if (StateChanged != null)
                StateChanged(this, new EventArgs());
        }

        public enum SwitchState
        {
             Left = 0,
             Right = 1,
        }

        protected override void Dispose(bool disposing)
        {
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
            // Switcher
            // 
            this.BackColor = System.Drawing.SystemColors.HotTrack;
            this.ResumeLayout(false);

        }
    }
}
