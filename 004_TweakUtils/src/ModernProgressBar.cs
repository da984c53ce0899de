/*
 * A custom-painted progress bar that clears to BackColor, draws a continuous fill or a moving
 * marquee block in either orientation, and draws a border over the top. Value, Minimum and Maximum
 * set the size of the continuous fill. Increment, Decrement and the step methods move Value and
 * cap it at Maximum or Minimum. Setting Style to Marquee builds marqueeRect, attaches a resize
 * handler for the current orientation and starts the timer. Each timer tick then moves the block 5
 * pixels and repaints. MarqueeLength returns the configured length until marquee is first chosen,
 * and after that it reads the block's own size, so the two stay linked.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.Drawing.Drawing2D;

using System.ComponentModel;

namespace TweakUtils
{
    /// <summary>
    /// Another ColorProgressBar control
    /// </summary>
    public class ModernProgressBar : Control
    {
        #region PRIVATE VARIABLES
        /// <summary>
        /// Default range is 0 to 100 with Value 0, so the fill starts empty.
        /// </summary>
        private int max = 100;
        private int value = 0;
        private int min = 0;
        /// <summary>
        /// Step is the amount used by PerformStep and PerformBackStep, not by Increment or
        /// Decrement.
        /// </summary>
        private int step = 10;
        private Color barclr = Color.FromArgb(18, 128, 35);

        private ProgressBarStyle style = ProgressBarStyle.Continuous;
        private BarOrientation orient = BarOrientation.Horizontal;

        /// <summary>
        /// This is a Windows Forms timer, so Tick runs on the UI thread and tmr_Tick can move
        /// marqueeRect and repaint directly. Its Interval is exposed as MarqueeSpeed.
        /// </summary>
        private Timer tmr = new Timer();

        /// <summary>
        /// The configured marquee length. It is read only while FirstRun is true; after that,
        /// marqueeRect holds the length.
        /// </summary>
        private int marqLength = 50;
        private int x;
        private int y;

        /// <summary>
        /// Stays true until Style is first set to Marquee. It switches the MarqueeLength getter
        /// from marqLength to marqueeRect.
        /// </summary>
        private bool FirstRun = true;

        /// <summary>
        /// The block drawn in marquee mode. tmr_Tick moves it along the motion axis, and the resize
        /// handlers keep its cross size equal to the control's.
        /// </summary>
        private Rectangle marqueeRect;

        System.ComponentModel.IContainer components;

        /// <summary>
        /// These four Graphics settings are applied to every paint, and each matching property
        /// setter repaints.
        /// </summary>
        private SmoothingMode smooth = SmoothingMode.HighQuality;
        private PixelOffsetMode pixoffset = PixelOffsetMode.None;
        private InterpolationMode interpolmode = InterpolationMode.HighQualityBicubic;
        private CompositingQuality composit = CompositingQuality.HighQuality;
        #endregion

        #region CONSTRUCTOR
        public ModernProgressBar()
        {
            InitializeComponent();

            SetStyle(ControlStyles.UserPaint | ControlStyles.ResizeRedraw | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);

            x = -MarqueeLength;
            y = this.Height - MarqueeLength;

            // The timer is not started here. Only the Style setter starts it, and only for
            // Marquee.
            tmr.Tick += new EventHandler(tmr_Tick);
        }
        #endregion

        #region PAINT EVENT
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);

            e.Graphics.SmoothingMode = smooth;
            e.Graphics.PixelOffsetMode = pixoffset;
            e.Graphics.InterpolationMode = interpolmode;
            e.Graphics.CompositingQuality = composit;

            // Background first, then the bar, then the border, so the border always sits above the
            // fill.
            DrawBackground(e.Graphics);

            switch (this.Orientation)
            {
                case BarOrientation.Horizontal:
                    switch (Style)
                    {
                        case ProgressBarStyle.Blocks:
                            break;
                        case ProgressBarStyle.Continuous:
                            DrawProgressHorizontal(e.Graphics);
                            break;
                        case ProgressBarStyle.Marquee:
                            DrawMarqueeHorizontal(e.Graphics);
                            break;
                    }
                    break;
                case BarOrientation.Vertical:
                    switch (Style)
                    {
                        case ProgressBarStyle.Blocks:
                            break;
                        case ProgressBarStyle.Continuous:
                            DrawProgressVertical(e.Graphics);
                            break;
                        case ProgressBarStyle.Marquee:
                            DrawMarqueeVertical(e.Graphics);
                            break;
                    }
                    break;
            }

            DrawBorder(e.Graphics);
        }

        private void DrawBackground(Graphics g)
        {
            Rectangle rect = new Rectangle(0, 0, this.Width, this.Height);
            using (SolidBrush brush = new SolidBrush(this.BackColor))
                g.FillRectangle(brush, rect);
        }

        private void DrawProgressHorizontal(Graphics g)
        {
            // Fill width scales linearly with the value; with width 200, min 0, max 100 and value
            // 30 this gives 200*30/100 = 60 pixels. Multiplying first keeps integer precision; an
            // empty range (Maximum equal to Minimum) draws no fill.
            int range = Maximum == Minimum ? 0 : (Width * (Value - Minimum) / (Maximum - Minimum));

            Rectangle rect = new Rectangle(0, 0, range, this.Height);

            using (SolidBrush brush = new SolidBrush(this.BarColor))
                g.FillRectangle(brush, rect);
        }

        private void DrawProgressVertical(Graphics g)
        {
            // The fill grows upward from the bottom. With height 100, range 0 to 100 and Value 40,
            // range is 40 and the fill starts at y 60.
            int range = Maximum == Minimum ? 0 : (this.Height * (Value - Minimum) / (Maximum - Minimum));

            Rectangle rect = new Rectangle(0, this.Height - range, this.Width, this.Height);

            using (SolidBrush brush = new SolidBrush(this.BarColor))
                g.FillRectangle(brush, rect);
        }

        private void DrawMarqueeHorizontal(Graphics g)
        {
            using (SolidBrush brush = new SolidBrush(this.BarColor))
                g.FillRectangle(brush, marqueeRect);
        }

        private void DrawMarqueeVertical(Graphics g)
        {
            using (SolidBrush brush = new SolidBrush(this.BarColor))
                g.FillRectangle(brush, marqueeRect);
        }

        private void DrawBorder(Graphics g)
        {
            // A one-pixel pen covers the pixel at x+width, so shrinking the rectangle by one keeps
            // the right and bottom edges of the outline inside the client area.
            Rectangle rect = new Rectangle(0, 0, this.Width - 1, this.Height - 1);
            g.DrawRectangle(System.Drawing.SystemPens.ControlDark, rect);
        }
        #endregion

        #region TIMER EVENTS
        /// <summary>
        /// Horizontal: the block moves right 5 pixels per tick, and once X reaches Width it
        /// restarts at -MarqueeLength so it slides in from the left. With width 200 and length 50,
        /// X runs -45, -40 … 200, then resets to -50 and becomes -45. Vertical: the block moves up
        /// 5 pixels, and once Y is at or above -MarqueeLength it restarts at Height +
        /// MarqueeLength.
        /// </summary>
        private void tmr_Tick(object sender, EventArgs e)
        {
            switch (this.Orientation)
            {
                case BarOrientation.Horizontal:
                    if (marqueeRect.X >= this.Width)
                    {
                        marqueeRect.X = -MarqueeLength;
                    }
                    marqueeRect.X += 5;
                    break;
                case BarOrientation.Vertical:
                    if (marqueeRect.Y <= -MarqueeLength)
                    {
                        marqueeRect.Y = this.Height + MarqueeLength;
                    }
                    marqueeRect.Y -= 5;
                    break;
            }

            // Refresh paints at once instead of waiting for the next paint message, so every
            // 5-pixel move is drawn.
            Refresh();
        }
        #endregion

        #region PROPERTIES

        [Category("Behavior")]
        public int Value
        {
            set
            {
                // Stored as given, with no clamping to Minimum or Maximum. Only the increment and
                // step methods cap the value.
                this.value = value;
                Refresh();
            }

            get
            {
                return this.value;
            }
        }

        [Category("Behavior")]
        public int Maximum
        {
            set
            {
                max = value;
                Refresh();
            }

            get
            {
                return max;
            }
        }

        [Category("Behavior")]
        public int Minimum
        {
            set
            {
                min = value;
                Refresh();
            }

            get
            {
                return min;
            }
        }

        [Category("Behavior")]
        public int Step
        {
            set
            {
                // No repaint here, because Step only matters when PerformStep or PerformBackStep
                // is called.
                step = value;
            }

            get
            {
                return step;
            }
        }

        [Category("Appearance")]
        public Color BarColor
        {
            set
            {
                barclr = value;
                Refresh();
            }

            get
            {
                return barclr;
            }
        }

        /// <summary>
        /// Get bar orientation (progress direction)
        /// </summary>
        [Category("Behavior")]
        public BarOrientation Orientation
        {
            set
            {
                // The orientation the bar already has leaves its shape as it is.
                if (orient == value)
                {
                    return;
                }
                orient = value;
                switch (orient)
                {
                    case BarOrientation.Horizontal:
                        // Both orientations swap width and height, so each change flips the
                        // control between a wide and a tall shape.
                        this.Size = new Size(this.Height, this.Width);
                        break;
                    case BarOrientation.Vertical:
                        this.Size = new Size(this.Height, this.Width);
                        break;
                }
                this.Refresh();
            }

            get
            {
                return orient;
            }
        }

        /// <summary>
        /// Get progressbar style
        /// </summary>
        [Category("Behavior")]
        public ProgressBarStyle Style
        {
            set
            {
                style = value;

                // Both resize handlers are removed before one is added, so choosing Marquee again
                // never leaves two handlers attached.
                if (Style == ProgressBarStyle.Marquee)
                {
                    this.Resize -= new EventHandler(ResizeHorizontalMarquee);
                    this.Resize -= new EventHandler(ResizeVerticalMarquee);
                    switch (Orientation)
                    {
                        case BarOrientation.Horizontal:
                            tmr.Stop();
                            // The block starts just left of the control, spans the full height,
                            // and slides into view on the ticks that follow.
                            marqueeRect = new Rectangle(-MarqueeLength, 0, MarqueeLength, Height);
                            // Only the handler for the current orientation stays attached; both
                            // are removed above, so choosing marquee again does not stack them.
                            this.Resize += new EventHandler(ResizeHorizontalMarquee);
                            break;
                        case BarOrientation.Vertical:
                            tmr.Stop();
                            // The vertical block starts below the bottom edge, spans the full
                            // width, and rises into view.
                            marqueeRect = new Rectangle(0, Height + MarqueeLength, Width, MarqueeLength);
                            this.Resize += new EventHandler(ResizeVerticalMarquee);
                            break;
                    }

                    // The MarqueeLength reads above run while FirstRun is still true, so the first
                    // setup uses marqLength. Later setups read the existing block's width or
                    // height.
                    FirstRun = false;

                    tmr.Start();
                }
                else
                {
                    // Every non-marquee style stops the timer. marqueeRect keeps its last position
                    // and is used again only if Marquee is chosen later.
                    tmr.Stop();
                }

                Refresh();
            }

            get
            {
                return style;
            }
        }

        /// <summary>
        /// Keeps the horizontal block as tall as the control when it is resized.
        /// ResizeVerticalMarquee does the same for width.
        /// </summary>
        private void ResizeHorizontalMarquee(object sender, EventArgs e)
        {
            marqueeRect.Height = this.Height;
        }

        private void ResizeVerticalMarquee(object sender, EventArgs e)
        {
            marqueeRect.Width = this.Width;
        }

        [Category("Behavior")]
        public int MarqueeLength
        {
            // Writes the length into the block's size along its motion axis as well as into
            // marqLength, so the value takes effect whether or not marquee has been set up.
            set
            {
                switch (Orientation)
                {
                    case BarOrientation.Horizontal:
                        marqueeRect.Width = value;
                        break;
                    case BarOrientation.Vertical:
                        marqueeRect.Height = value;
                        break;
                }
                marqLength = value;
            }

            get
            {
                int lngth = 0;

                // Before marquee is first chosen, marqueeRect is still empty, so the stored length
                // is returned instead.
                if (FirstRun == true)
                {
                    return marqLength;
                }

                switch (Orientation)
                {
                    case BarOrientation.Horizontal:
                        lngth = marqueeRect.Width;
                        break;
                    case BarOrientation.Vertical:
                        lngth = marqueeRect.Height;
                        break;
                }

                return lngth;
            }
        }

        [Category("Behavior")]
        public int MarqueeSpeed
        {
            set
            {
                // Milliseconds between 5-pixel moves, so a lower value moves the block faster. The
                // Windows Forms timer rejects values below 1 with ArgumentOutOfRangeException.
                tmr.Interval = value;
            }

            get
            {
                return tmr.Interval;
            }
        }

        [Category("Graphic options")]
        public SmoothingMode SmoothingMode
        {
            set
            {
                smooth = value;
                Refresh();
            }

            get
            {
                return smooth;
            }
        }

        [Category("Graphic options")]
        public PixelOffsetMode PixelOffsetMode
        {
            set
            {
                pixoffset = value;
                Refresh();
            }

            get
            {
                return pixoffset;
            }
        }

        [Category("Graphic options")]
        public InterpolationMode InterpolationMode
        {
            set
            {
                interpolmode = value;
                Refresh();
            }

            get
            {
                return interpolmode;
            }
        }

        [Category("Graphic options")]
        public CompositingQuality CompositingQuality
        {
            set
            {
                composit = value;
                Refresh();
            }

            get
            {
                return composit;
            }
        }
        #endregion

        #region METHODS
        /// <summary>
        /// Increments bar by a defined value
        /// </summary>
        /// <param name="value"></param>
        public void Increment(int value)
        {
            // A step that would reach or pass Maximum stops at Maximum.
            if (this.value + value < this.Maximum)
            {
                this.value += value;
            }
            else
            {
                this.value = this.Maximum;
            }
            Refresh();

        }

        /// <summary>
        /// Decrement bar by a defined value
        /// </summary>
        /// <param name="value"></param>
        public void Decrement(int value)
        {
            // As with Increment, a step that would reach or pass Minimum stops at Minimum.
            if (this.value - value > this.Minimum)
            {
                this.value -= value;
            }
            else
            {
                this.value = this.Minimum;
            }
            Refresh();
        }

        /// <summary>
        /// Perform one step forward
        /// </summary>
        public void PerformStep()
        {
            // With the default Step of 10, Value goes 0, 10 … 90 and then 100. From 95, one step
            // gives 100 rather than 105.
            if (value + this.Step < this.Maximum)
            {
                value = value + this.Step;
            }
            else
            {
                value = this.Maximum;
            }
            this.Refresh();
        }

        /// <summary>
        /// Perform one step back
        /// </summary>
        public void PerformBackStep()
        {
            // Mirrors PerformStep toward Minimum. From 5 with Step 10, the result is Minimum 0.
            if (value - this.Step > this.Minimum)
            {
                value = value - this.Step;
            }
            else
            {
                value = this.Minimum;
            }
            this.Refresh();
        }
        #endregion

        #region ENUMS
        /// <summary>
        /// Horizontal fills left to right, and Vertical fills bottom to top.
        /// </summary>
        public enum BarOrientation
        {
            Horizontal = 0,
            Vertical = 1
        }
        #endregion

        /// <summary>
        /// InitializeComponent always creates components, so a disposing call also disposes the
        /// timer and stops further ticks.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
                tmr.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
        }
    }
}
