/*
 * Draws a 10 by 10 board whose 50 dark squares hold pieces, and turns mouse input into choices
 * from a host-supplied move list. Usercontrol_Paint works out the geometry (innerBoard, fieldsize,
 * padding, imageWidth) on every paint from the control size and visuals.fillFactor. getFieldNr,
 * getLocation, the mouse handlers and showMove all read those fields, so they only hold real
 * values after a first paint. The host fills brd and movelist; mouse down, move and up use
 * movelist to highlight fields, drag a piece and raise moveDone with the chosen move. Setters,
 * arrows and highlights end in Invalidate, so the next paint shows their state.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Windows.Forms;

namespace cSharpDragon
{
    public partial class ctlBoard : UserControl
    {
        /// <summary>
        /// Side length of the filled shadow square; the bitmap is two pixels larger, so the fill
        /// leaves a one-pixel transparent border.
        /// </summary>
        const int shadowSize = 60;
        
        /// <summary>
        /// Frame square one pixel larger than innerBoard on each side. It is recomputed on each
        /// paint.
        /// </summary>
        Rectangle outerBoard;

        /// <summary>
        /// Square holding the 10 by 10 fields, with a side that is a multiple of 10.
        /// Usercontrol_Paint sets it, and hit testing and field locations depend on it.
        /// </summary>
        Rectangle innerBoard;

        /// <summary>
        /// Width and height of one field in pixels, innerBoard side / 10 with both values equal.
        /// </summary>
        Point fieldsize;

        /// <summary>
        /// Drawn size of a piece image, larger than the field interior by the factor 110/93 (see
        /// Usercontrol_Paint).
        /// </summary>
        int imageWidth;

        /// <summary>
        /// Offset of a piece image from a field's top-left corner, one tenth of fieldsize.
        /// </summary>
        Point padding;

        // Event declarations
        public event fieldEventHandler fieldClicked;

        /// <summary>
        /// Raised when the user completes a move by drag or single click; the args carry the index
        /// into movelist.
        /// </summary>
        public event moveEventHandler moveDone;

        public event backgroundColorChangedHandler backgroundColorChanged;

        /// <summary>
        /// Raised on every mouse down that is not an extra (X) button, before any drag logic runs.
        /// A handler can set cancelDrag to stop the default handling.
        /// </summary>
        public event fieldMouseDownHandler fieldMouseDown;

        public event fieldMouseDownHandler fieldMouseWheel;

        public event frameRateTestDoneHandler frameRateTestDone;

        /// <summary>
        /// Backing field for setupMode; in setup mode mouse down starts no drag and the setup
        /// background colour is used.
        /// </summary>
        bool _setupMode;
        /// <summary>
        /// Switching the mode reports the new background colour only when the value really changes,
        /// but it repaints on every assignment.
        /// </summary>
        public bool setupMode
        {
            get { return _setupMode; }
            set
            {
               bool changed = false;
               if (_setupMode != value) { changed = true; };
               _setupMode = value;
               if (changed && backgroundColorChanged != null) { backgroundColorChanged(this, currentBackColor()); }

               Invalidate();
            }
        }

        /// <summary>
        /// Pixels at the left of the control excluded when choosing the board size in
        /// Usercontrol_Paint.
        /// </summary>
        int _invalidSpaceLeft;
        /// <summary>
        /// Repaints only when the value changes, since the board size depends on it.
        /// </summary>
        public int invalidSpaceLeft
        {
            get { return _invalidSpaceLeft; }
            set
            {
                if (value != _invalidSpaceLeft)
                {
                    _invalidSpaceLeft = value;
                    Invalidate();
                }
            }
        }

        /// <summary>
        /// Fill colours of the dark and light squares. brushDarkfield is replaced during a
        /// frame-rate test, so code keeping a reference to it can end up holding a disposed brush.
        /// </summary>
        public System.Drawing.SolidBrush brushDarkfield = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(100,100,150)); 
        public System.Drawing.SolidBrush brushLightfield = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(200,200,255));

        /// <summary>
        /// Semi-transparent white for field numbers; the HL brush is more opaque and is used on
        /// fields marked as a move start or end.
        /// </summary>
        public System.Drawing.SolidBrush brushFieldNumbers = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(60, 255, 255, 255));
        public System.Drawing.SolidBrush brushFieldNumbersHL = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(200, 255, 255, 255));
        /// <summary>
        /// Field number font size as a fraction of the field width, later divided by dpiFactor.
        /// </summary>
        public float fieldNumberSizeRelative = 0.15f; // relative to field size

        private bool _highLightLastmove = true;
        public bool highLightLastmove
        {
            get { return _highLightLastmove; }
            set
            {
                if (value != _highLightLastmove)
                {
                    _highLightLastmove = value;
                    Invalidate();
                }
            }
        }

        /// <summary>
        /// When true, a click on a field that identifies exactly one move in movelist (by its end
        /// field, else by its start field) plays that move at once, without a drag.
        /// </summary>
        public bool singleClickMove = true;

        /// <summary>
        /// Built once in the constructor and stretched under the board on each paint to draw a drop
        /// shadow.
        /// </summary>
        private Bitmap bitmapShadow = new Bitmap(shadowSize +2, shadowSize +2);

        private bool _moveEnabled = true;

        /// <summary>
        /// Moves the user may choose from. Highlighting, click and drag matching, and the index in
        /// moveDone all refer to positions in this list.
        /// </summary>
        public clsMoveList movelist = new clsMoveList();

        /// <summary>
        /// Drag state: mouseMoving is true between a mouse down on a valid start field and the
        /// mouse up. mouseOffset is the grab point relative to the field's top-left corner, so the
        /// piece keeps its position under the cursor. The dragged piece is taken off brd while it
        /// is lifted.
        /// </summary>
        private bool mouseMoving = false;
        private Point mouseLocation, mouseOffset;
        private piecetype mouseDragPiece;
        private int mouseDragStartField;

        /// <summary>
        /// State for showMove: the piece being animated is drawn at animationLocationFrom, which
        /// moves toward animationLocationTo. animationLastTime is the time of the last frame.
        /// animationFrameCounter is also the frame counter for frameRateTest.
        /// </summary>
        private bool moveAnimation = false;
        private int animationFrameCounter = 0;
        DateTime animationLastTime;
        PointF animationLocationFrom, animationLocationTo;

        // move indication
        public enum arrowAnimationEnum { none, pulse };
        /// <summary>
        /// An arrow shown over the board for one move. The constructor records its start time,
        /// which drives the pulse fade in Usercontrol_Paint.
        /// </summary>
        public class animatedArrow
        {
            public clsMove move;
            public arrowAnimationEnum animation;
            public Color color;
            private DateTime startTime;

            /// <summary>
            /// Elapsed time in seconds since this arrow was created.
            /// </summary>
            public double timeSinceStart()
            {
                return System.DateTime.Now.Subtract(startTime).TotalMilliseconds / 1000.0;
            }
            public animatedArrow()
            {
                startTime = DateTime.Now;
            }

        }
        /// <summary>
        /// Arrows drawn in list order; the position in the list lowers the opacity (see
        /// Usercontrol_Paint).
        /// </summary>
        List<animatedArrow> lstMoveIndication = new List<animatedArrow>();

        // boardposition
        public class clsBrd
        {
            /// <summary>
            /// Holds 50 fields; the indexer is 1-based, so position 1 is element 0, and positions 0
            /// or 51 throw IndexOutOfRangeException.
            /// </summary>
            private piecetype[] _brd = new piecetype[50];
            public piecetype this[int pos]
            {
                get { return _brd[pos-1]; }
                set { _brd[pos-1] = value; }
            }
        }
        /// <summary>
        /// Piece on each field 1..50 that Usercontrol_Paint draws. Dragging and showMove edit it
        /// directly.
        /// </summary>
        public clsBrd brd = new clsBrd();

        // Highlighting fields
        enHighlightField[] highLightFields = new enHighlightField[51];

        // Visualisations
        public class clsVisuals
        {
            /// <summary>
            /// Display settings. Each setter raises repaintRequired, which the control turns into a
            /// repaint and a background colour report.
            /// </summary>
            private double _fillFactor;
            private double _viewAngle = 0;
            private bool _showFieldNumbers = false;
            private Color _backColorSetup, _backColorNormal;

            // eventhandler 
            public event EventHandler repaintRequired;

            // interface
            public ctlBoard myControl;
            /// <summary>
            /// Fraction of the smaller free side of the control that the board takes. 0.9 is set in
            /// the constructor.
            /// </summary>
            public double fillFactor
            {
                get
                {
                    return _fillFactor;
                }
                set
                {
                    _fillFactor = value;
                    if (repaintRequired != null) 
                    { repaintRequired(this, new System.EventArgs()); }
                }
            }
            /// <summary>
            /// Adds to the current angle; the viewAngle setter wraps the result, e.g. 300 + 90 =
            /// 390 becomes 30.
            /// </summary>
            public void rotateBy(double angle)
            {
                viewAngle += angle;
            }
            public void rotateTo(double angle)
            {
                viewAngle = angle;
            }
            /// <summary>
            /// Angle in degrees. Field numbering is mirrored (51 - n) unless the angle is below 90
            /// (see getFieldNr and getLocation).
            /// </summary>
            public double viewAngle
            {
                get
                {
                    return _viewAngle;
                }
                set
                {
                    // Only one correction of 360 is applied, so values within one turn of the
                    // range wrap correctly; for example -45 becomes 315.
                    if (value >= 360) value = value - 360;
                    if (value < 0) value = value + 360;
                    _viewAngle = value;
                    if (repaintRequired != null)
                    {
                        repaintRequired(this, new System.EventArgs());
                    }
                }
            }
            /// <summary>
            /// Background colour used outside setup mode. It needs myControl to be set before it is
            /// assigned, because the setter reads myControl.setupMode.
            /// </summary>
            public Color backColor
            {
                get
                {
                    return _backColorNormal;
                }
                set
                {
                    _backColorNormal = value;
                    
                    // Repaints only when this colour is the one currently shown.
                    if ((repaintRequired != null) && !myControl.setupMode)
                    {
                        repaintRequired(this, new System.EventArgs());
                    }
                } 
            }
            /// <summary>
            /// Background colour used in setup mode; it repaints only while setup mode is on.
            /// </summary>
            public Color backColorSetup
            {
                get
                {
                    return _backColorSetup;
                }
                set
                {
                    _backColorSetup = value;
                    
                    if ((repaintRequired != null) && myControl.setupMode) 
                        repaintRequired(this, new System.EventArgs()); 
                }
            }
            /// <summary>
            /// When true, Usercontrol_Paint writes each dark field's number in its top-left corner.
            /// </summary>
            public bool showFieldNumbers
            {
                get
                {
                    return _showFieldNumbers;
                }
                set
                {
                    _showFieldNumbers = value;
                    if (repaintRequired != null)
                    {
                        repaintRequired(this, new System.EventArgs());
                    }
                }
            }
        }
        /// <summary>
        /// The constructor links this object back to the control and subscribes to its
        /// repaintRequired event.
        /// </summary>
        public clsVisuals visuals = new clsVisuals();

        // background images
        public Bitmap backGroundImage = null;

        /// <summary>
        /// True while frameRateTest runs. Usercontrol_Paint then counts frames and keeps
        /// invalidating itself.
        /// </summary>
        bool inFrameRateTest;
        /// <summary>
        /// Starts a roughly two-second measurement: every paint calls Invalidate again, and after
        /// more than 2 seconds frameRateTestDone gets frames per second.
        /// </summary>
        public void frameRateTest()
        {
            animationFrameCounter = 0;
            inFrameRateTest = true;
            frameRateTestStart = DateTime.Now;
            Invalidate();
        }
        /// <summary>
        /// Start time of the current frame-rate test, compared against DateTime.Now on every test
        /// paint.
        /// </summary>
        DateTime frameRateTestStart;

        // Functions
        public ctlBoard()
        {
            // Creates the picture boxes whose images drawPiece uses and the timer for pulsing
            // arrows.
            InitializeComponent();
            clsMove m = new clsMove("28 2 2 23 13 0");
            // myControl must be set before backColor, because the backColor setter reads
            // myControl.setupMode.
            visuals.myControl = this;
            // repaintRequired is subscribed only further down, so these two assignments store
            // values without causing a repaint.
            visuals.backColor = System.Drawing.Color.DarkSlateBlue;
            visuals.fillFactor = 0.9;
            // Clears all 50 fields and their highlight flags; index 0 of highLightFields stays
            // unused.
            for (int k = 1; k <= 50; k++)
            {
                brd[k] = piecetype.empty;
                highLightFields[k] = enHighlightField.empty;
            }
            // From here on, every visuals change repaints the board and reports the current
            // background colour.
            visuals.repaintRequired += new EventHandler(visuals_repaintRequired);
            // Fills the 60x60 interior of the shadow bitmap with black at alpha 70, leaving the
            // outer one-pixel ring transparent.
            System.Drawing.Graphics g = System.Drawing.Graphics.FromImage(bitmapShadow);
            g.FillRectangle(new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(70, 0, 0, 0)), 1,1,shadowSize,shadowSize);
             // Create Shadow

        }

        // visual indication
        public void addMoveIndication(string move, arrowAnimationEnum moveAnimation)
        {
            // Default arrow colour is green at alpha 130.
            addMoveIndication(move,Color.FromArgb(130,0,255,0), moveAnimation);
        }
        /// <summary>
        /// Parses the move with clsMove and appends an arrow; pulsing arrows turn the timer on so
        /// the fade is redrawn over time.
        /// </summary>
        public void addMoveIndication(string move, Color col, arrowAnimationEnum moveAnimation)
        {
            animatedArrow a = new animatedArrow();
            // An empty move string adds nothing and causes no repaint.
            if (move == "") return;
            a.move = new clsMove(move);
            a.color = col;
            a.animation = moveAnimation;
            lstMoveIndication.Add(a);
            // Usercontrol_Paint turns the timer off once a pulsing arrow is older than 3 seconds.
            if (moveAnimation == arrowAnimationEnum.pulse)
            {
                timer1.Enabled = true;
            }
            Invalidate();
        }
        /// <summary>
        /// Removes all arrows; without forceRedraw they stay on screen until the next repaint.
        /// </summary>
        public void clearMoveIndication(bool forceRedraw)
        {
            lstMoveIndication.Clear();
            if (forceRedraw) Invalidate();
        }
        /// <summary>
        /// Requests an asynchronous repaint via Invalidate.
        /// </summary>
        public void render()
        {
            Invalidate();
        }
        
        /// <summary>
        /// Renders the whole control into a bitmap, then copies only the innerBoard area into a
        /// board-sized bitmap and saves that. It returns false for extensions other than png or
        /// jpg.
        /// </summary>
        public bool saveToFile(string filename)
        {

            // innerBoard comes from the last paint, so before the first paint it is empty and the
            // Bitmap constructor throws.
            Bitmap bitmap1 = new Bitmap(this.Width, this.Height);
            Bitmap bitmapBoard = new Bitmap(innerBoard.Width, innerBoard.Height);
            // The extension is the text after the last '.', lowercased; "Board.PNG" gives "png",
            // and a name without a dot is taken as the extension as a whole.
            string strFileType = filename.Split('.')[filename.Split('.').GetUpperBound(0)].ToLower();

            DrawToBitmap(bitmap1, new Rectangle(0, 0, bitmap1.Width, bitmap1.Height));

            // Copies the innerBoard area of the full render 1:1 to the origin of bitmapBoard.
            System.Drawing.Graphics grph = System.Drawing.Graphics.FromImage(bitmapBoard);
            grph.DrawImage(bitmap1, new Rectangle(0,0,innerBoard.Width,innerBoard.Height), innerBoard, GraphicsUnit.Pixel);
            grph.Dispose();

            DrawToBitmap(bitmap1, innerBoard);

            bool saved = true;
            // Only these two extensions are saved; "jpeg" or "bmp" return false and write nothing.
            if (strFileType == "png") { bitmapBoard.Save(filename, ImageFormat.Png); }
            else if (strFileType == "jpg") { bitmapBoard.Save(filename, ImageFormat.Jpeg); }
            else saved = false;
            bitmap1.Dispose();
            bitmapBoard.Dispose();

            return saved;
        }

        /// <summary>
        /// Removes every highlight flag from every field without repainting.
        /// </summary>
        public void removeHL()
        {
            highlightClear();
        }

        // Drawing
        float dpiFactor()
        {
            // Ratio of the current autoscale font height to the design value 13 (the
            // AutoScaleDimensions height). Dividing the font size by it keeps field numbers in
            // proportion to the field rather than to system font scaling.
            return CurrentAutoScaleDimensions.Height / 13;
        }
        /// <summary>
        /// Draws a piece with its top-left corner at location plus padding, scaled to imageWidth.
        /// Kings are two images, the second raised by imageWidth/6; lifted pieces use the "moving"
        /// images. An empty field draws nothing.
        /// </summary>
        void drawPiece(Graphics g, piecetype pcType, Point location, bool lifted)
        {
            if (pcType == piecetype.whiteMan)
            {
                if (!lifted) g.DrawImage(picWhiteManNormal.Image, location.X + padding.X, location.Y + padding.Y, imageWidth, imageWidth);
                if (lifted) g.DrawImage(picWhiteManMoving.Image, location.X + padding.X, location.Y + padding.Y, imageWidth, imageWidth);
            }
            if (pcType == piecetype.whiteKing)
            {
                if (!lifted)
                {
                    g.DrawImage(picWhiteManNormal.Image, location.X + padding.X, location.Y + padding.Y, imageWidth, imageWidth);
                    g.DrawImage(picWhiteManNormal.Image, location.X + padding.X, location.Y + padding.Y - imageWidth / 6, imageWidth, imageWidth);
                }
                if (lifted)
                {
                    g.DrawImage(picWhiteManMoving.Image, location.X + padding.X, location.Y + padding.Y, imageWidth, imageWidth);
                    g.DrawImage(picWhiteManMoving.Image, location.X + padding.X, location.Y + padding.Y - imageWidth / 6, imageWidth, imageWidth);
                }
            }
            if (pcType == piecetype.blackMan)
            {
                if (!lifted) g.DrawImage(picBlackManNormal.Image, location.X + padding.X, location.Y + padding.Y, imageWidth, imageWidth);
                if (lifted) g.DrawImage(picBlackManMoving.Image, location.X + padding.X, location.Y + padding.Y, imageWidth, imageWidth);
            }
            if (pcType == piecetype.blackKing)
            {
                if (!lifted)
                {
                    g.DrawImage(picBlackManNormal.Image, location.X + padding.X, location.Y + padding.Y, imageWidth, imageWidth);
                    g.DrawImage(picBlackManNormal.Image, location.X + padding.X, location.Y + padding.Y - imageWidth / 6, imageWidth, imageWidth);
                }
                if (lifted)
                {
                    g.DrawImage(picBlackManMoving.Image, location.X + padding.X, location.Y + padding.Y, imageWidth, imageWidth);
                    g.DrawImage(picBlackManMoving.Image, location.X + padding.X, location.Y + padding.Y - imageWidth / 6, imageWidth, imageWidth);
                }
            }

        }
        /// <summary>
        /// Maps a pixel to a field number from 1 to 50, or -1 for light squares and points outside
        /// the board. It depends on fieldsize from the last paint; before the first paint fieldsize
        /// is zero and the division throws. The division rounds down, so points left of or above
        /// the board give a negative column or row.
        /// </summary>
        int getFieldNr(Point location)
        {
            // Floor keeps negative offsets negative, so a point just left of the board gives
            // column -1 rather than 0.
            int column = (int)Math.Floor((double)(location.X - innerBoard.Left) / fieldsize.X);
            int row = (int)Math.Floor((double)(location.Y - innerBoard.Top) / fieldsize.Y);
            int fieldNr;
            if (column < 0 || column > 9) return -1;
            if (row < 0 || row > 9) return -1;
            // Light squares have an even column + row; for example row 0, column 0 gives -1.
            if ((column + row) % 2 == 0) return -1;
            // Each row holds five fields. Even rows start with a light square and odd rows with a
            // dark one, hence the different offsets. Example: row 2, column 5 gives 10 + 6/2 = 13.
            if (row % 2 == 0)
            {
                fieldNr = 5 * row + (column + 1) / 2;
            }
            else
            {
                fieldNr = 5 * row + (column + 2) / 2;
            }
            // Since viewAngle is kept in 0..360, this means numbering is direct only for angles
            // below 90.
            if ((visuals.viewAngle > -90) && (visuals.viewAngle < 90))
            {
                return fieldNr;
            }
            else
            {
                return 51 - fieldNr;
            }
        }
        /// <summary>
        /// This is the inverse of getFieldNr and returns the top-left pixel of the field. Example:
        /// field 1 is row 0, column 1; field 6 is row 1, column 0; field 50 is row 9, column 8.
        /// The numbering is mirrored for the same angles as there.
        /// </summary>
        Point getLocation(int fieldNr)
        {
            int x, y;
            // Mirroring first lets the same layout formula serve both viewing directions.
            if (!((visuals.viewAngle > -90) && (visuals.viewAngle < 90)))
            {
                fieldNr = 51 - fieldNr;
            }
            // Example: field 13 gives y = 12/5 = 2 and x = 2 * (12 % 5) = 4; row 2 is even, so x
            // becomes 5, matching getFieldNr.
            y = (fieldNr - 1) / 5;
            x = 2 * ((fieldNr - 1) % 5);
            if (y % 2 == 0) x++;
            return new Point(innerBoard.Left + x * fieldsize.X, innerBoard.Top + y * fieldsize.Y);
        }
        /// <summary>
        /// Centre of a field, using integer halves: with fieldsize 31 it is the top-left corner
        /// plus 15 in each direction. Arrows and hosts use it.
        /// </summary>
        public Point getLocationCenter(int fieldNr)
        {
            Point UL;
            UL = getLocation(fieldNr);
            return new Point(UL.X + (int)(0.5 * fieldsize.X), UL.Y + (int)(0.5 * fieldsize.Y));
        }
        /// <summary>
        /// Handler for all clsVisuals changes. It repaints and reports the colour currently in
        /// effect, even when the change was not a colour.
        /// </summary>
        private void visuals_repaintRequired(object sender, System.EventArgs e)
        {
            render();
            if (backgroundColorChanged != null) backgroundColorChanged.Invoke(this, currentBackColor());
        }
        
        /// <summary>
        /// Base directory set by the host; modelDir appends a subfolder name to it.
        /// </summary>
        public string rootDirectory; 
        
        public string modelDir()
        {
            return rootDirectory + "\\models3d";
        }

        /// <summary>
        /// Same sizing rule as Usercontrol_Paint but without invalidSpaceLeft; it returns the inner
        /// square. Example: 386 x 349 at fillFactor 0.9 gives 314, rounded down to 310, placed at
        /// (38, 19).
        /// </summary>
        public System.Drawing.Rectangle drawingArea()
        {
            System.Drawing.Rectangle r;
            r = new System.Drawing.Rectangle();
            System.Drawing.Rectangle outerB;
            outerB = new System.Drawing.Rectangle();

            int t;
            int o, i;
            t = this.Width;
            if (this.Height < t) t = this.Height;

            o = (int)(visuals.fillFactor * t);
            // Rounds down to a multiple of 10 so the 10 fields share the side in whole pixels; 10
            // is the minimum.
            i = 10 * (o / 10);
            if (i < 10) i = 10;
            o = i + 2;

            outerB.X = (this.Width - o) / 2;
            outerB.Y = (this.Height - o) / 2;
            outerB.Width = o;
            outerB.Height = o;

            r.X = (this.Width - i) / 2;
            r.Y = (this.Height - i) / 2;
            r.Width = i;
            r.Height = i;

            return r;
        }

        /// <summary>
        /// Picks the colour for the current mode. It is used for painting and for
        /// backgroundColorChanged.
        /// </summary>
        public System.Drawing.Color currentBackColor()
        {
            if (!setupMode)
                return visuals.backColor;
            else
                return visuals.backColorSetup;
        }

        public void forcePaint()
        {
            using (Image img = Image.FromFile("c:\\test2.png"))
            using (Graphics g = System.Drawing.Graphics.FromImage(img))
            {
                PaintEventArgs e = new PaintEventArgs(g, new System.Drawing.Rectangle(0, 0, 110, 110));
                Usercontrol_Paint(null, e);
            }
        }
        
        /// <summary>
        /// Paints in layers: shadow, light base, optional background image, dark fields with
        /// highlights and numbers, pieces, arrows, dragged or animated piece, then frame-rate text.
        /// It also sets every geometry field the other methods use.
        /// </summary>
        private void Usercontrol_Paint(object sender, System.Windows.Forms.PaintEventArgs e)
        {
            
            // The board fits in the smaller of the height and the width left over after
            // invalidSpaceLeft, but it is centred on the full control width.
            int d = this.Width - invalidSpaceLeft;
            this.BackColor = currentBackColor();
            
            if (this.Height < d) d = this.Height;

            int o, i;
            // Example for 386 x 349 at fillFactor 0.9: d = 349, o = 314, i = 310, so innerBoard is
            // 310 wide at (38, 19) and outerBoard is 312.
            o = (int)(visuals.fillFactor * d);
            i = 10 * (o / 10);
            
            if (i < 10) i = 10;
            o = i + 2;

            outerBoard.X = (this.Width - o) / 2;
            outerBoard.Y = (this.Height - o) / 2;
            outerBoard.Width = o;
            outerBoard.Height = o;

            innerBoard.X = (this.Width - i) / 2;
            innerBoard.Y = (this.Height - i) / 2;
            innerBoard.Width = i;
            innerBoard.Height = i;

            // With i = 310, fieldsize is 31 and padding 3.
            fieldsize.X = i / 10;
            fieldsize.Y = i / 10;

            padding.X = fieldsize.X / 10;
            padding.Y = fieldsize.Y / 10;

            // Widens the space left inside the padding by 110/93: (31 - 6) * 110 / 93 = 29 with
            // integer division.
            imageWidth = (fieldsize.X - 2 * padding.X) * 110 / 93;

            // Font size in points: 0.15 * 31 / 1 is about 4.65 at the design DPI.
            System.Drawing.Font f = new System.Drawing.Font(Font.FontFamily, fieldNumberSizeRelative * fieldsize.X / dpiFactor());

            // During a frame-rate test the dark field colour gets a random red component on every
            // frame, so each frame differs visibly.
            if (inFrameRateTest)
            {
                Random random;
                random = new Random();
                brushDarkfield.Dispose();
                brushDarkfield = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb((int)(random.NextDouble() * 255), 100, 150));
            }

            // The shadow is shifted by a sixth of a field and stretched to i * 62 / 60 (320 for i
            // = 310), so its opaque part is slightly larger than the board.
            e.Graphics.DrawImage(bitmapShadow, innerBoard.Left + fieldsize.X / 6,
                                                          innerBoard.Top + fieldsize.Y / 6,
                                                          i * (shadowSize + 2) / shadowSize, i * (shadowSize + 2) / shadowSize);


            // The light fill covers the whole board; only dark fields are painted over it below.
            e.Graphics.FillRectangle(brushLightfield, innerBoard);
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias;

            
            // Field numbers are assigned in paint order, left to right and top to bottom over dark
            // squares. The count starts at 1 only when viewAngle is exactly 0, and otherwise
            // counts down from 50.
            int fieldNr = 1, inc = 1;
            if (visuals.viewAngle == 0)
            {
                fieldNr = 1;
                inc = 1;
            }
            else
            {
                fieldNr = 50;
                inc = -1;
            }
            System.Drawing.Pen hlPen = new System.Drawing.Pen(System.Drawing.Color.FromArgb(200, 255, 255, 255), fieldsize.X / 12);
            // The background image overlaps the board by 2% on each side. When it is present the
            // dark squares are not filled, so the image shows through.
            if (backGroundImage != null)
            {
                e.Graphics.DrawImage(backGroundImage,
                                     innerBoard.Left - (int)(0.02 * innerBoard.Width),
                                     innerBoard.Top - (int)(0.02 * innerBoard.Height),
                                     (int)(innerBoard.Width * 1.04),
                                     (int)(innerBoard.Height * 1.04));
            }

            // Highlights are drawn before the piece on the same field, so pieces sit on top of
            // them.
            for (int y = 0; y < 10; y++)
            {
                for (int x = 0; x < 10; x++)
                {
                    // Only dark squares (odd x + y) carry a field number; the counter advances
                    // only here.
                    if ((x + y) % 2 == 1)
                    {
                        if (backGroundImage == null) e.Graphics.FillRectangle(brushDarkfield, innerBoard.Left + fieldsize.X * x, innerBoard.Top + fieldsize.Y * y, fieldsize.X, fieldsize.Y);
                        // The mouse-over frame is a rounded rectangle inset by half the pen width
                        // so the stroke stays inside the field.
                        if (((highLightFields[fieldNr] & enHighlightField.mouseover) > 0))
                        {
                            // Corner arc size of half a field; each AddArc uses rp as the bounding
                            // box width, so the arcs have radius rp/2.
                            int rp = fieldsize.X / 2;
                            int o2 = (int)(hlPen.Width + 1) / 2;
                            int lox = innerBoard.Left + fieldsize.X * x + o2;
                            int loy = innerBoard.Top + fieldsize.Y * y + o2;
                            Point fs = new Point(fieldsize.X - 2 * o2, fieldsize.Y - 2 * o2);
                            

                            // draw rounded rect:
                            System.Drawing.Drawing2D.GraphicsPath p = new System.Drawing.Drawing2D.GraphicsPath();
                            p.AddLine(lox + rp, loy, lox + fs.X - rp, loy);
                            p.AddArc(lox + fs.X-rp, loy, rp, rp, 270, 90);
                            p.AddLine(lox + fs.X, loy + rp, lox + fs.X, loy + fs.Y - rp);
                            p.AddArc(lox + fs.X - rp, loy + fs.Y - rp, rp, rp, 0,90);
                            p.AddLine(lox + fs.X - rp, loy + fs.Y, lox + rp, loy + fs.Y);
                            p.AddArc(lox, loy + fs.Y - rp, rp, rp, 90, 90);
                            p.AddLine(lox, loy+fs.Y-rp, lox, loy + rp);
                            p.AddArc(lox, loy, rp, rp, 180, 90);
                            p.CloseAllFigures();
                            e.Graphics.DrawPath(hlPen, p);
                            p.Dispose();
                        }
                        
                        // Fields where a move may start or end get a translucent green overlay.
                        if (((highLightFields[fieldNr] & enHighlightField.moveStart) > 0) ||
                            ((highLightFields[fieldNr] & enHighlightField.moveEnd) > 0)) 
                        {
                            e.Graphics.FillRectangle(
                                new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(80, 0, 255, 0)),
                                innerBoard.Left + fieldsize.X * x,
                                innerBoard.Top + fieldsize.Y * y,
                                fieldsize.X,
                                fieldsize.Y);
                        }
                        // The last-move tint appears only if highLightLastmove is on.
                        if (((highLightFields[fieldNr] & enHighlightField.lastmove) > 0) && _highLightLastmove)
                        {
                            e.Graphics.FillRectangle(
                                new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(45, 255, 0, 255)),
                                innerBoard.Left + fieldsize.X * x,
                                innerBoard.Top + fieldsize.Y * y,
                                fieldsize.X,
                                fieldsize.Y);
                        }
                        // The number text uses the field's paint-order number, which matches
                        // getFieldNr only when viewAngle is 0.
                        if (visuals.showFieldNumbers)
                        {
                            System.Drawing.Brush usedBrush = brushFieldNumbers;
                            if (((highLightFields[fieldNr] & enHighlightField.moveStart) > 0) ||
                                ((highLightFields[fieldNr] & enHighlightField.moveEnd) > 0))
                                usedBrush = brushFieldNumbersHL;

                            e.Graphics.DrawString(fieldNr.ToString("F0"),
                                                  f,
                                                  usedBrush, innerBoard.Left + fieldsize.X * x, innerBoard.Top + fieldsize.Y * y);

                        }
                        // The dragged piece has been removed from brd, so it is not drawn here but
                        // only at the cursor below.
                        drawPiece(e.Graphics,
                        brd[fieldNr],
                        new Point(innerBoard.Left + fieldsize.X * x, innerBoard.Top + fieldsize.Y * y), false);
                        fieldNr += inc;
                    }
                }
            }

            // Each arrow passes through the centres of the fields on its move path.
            if ((lstMoveIndication != null) && (lstMoveIndication.Count > 0))
            {
                int c = 0;
                foreach (animatedArrow m in lstMoveIndication)
                {
                    double alpha = 1;
                    clsMove model = m.move;
                    // A pulsing arrow stays fully opaque for one second and then fades as exp(-2(t
                    // - 1)). At t = 2 this is about 0.135; after 3 seconds it is invisible.
                    if (m.animation == arrowAnimationEnum.pulse)
                    {
                        if (m.timeSinceStart() > 1)
                        {
                            if (m.timeSinceStart() > 3)
                            {
                                alpha = 0;
                                timer1.Enabled = false;
                            }
                            else alpha = Math.Exp(-2 * (m.timeSinceStart() - 1));
                        }
                    }
                    // Each later arrow is fainter. The base alpha is the arrow colour's (130 for the
                    // default green) for the first arrow, two thirds of it for the second and half
                    // for the third, then multiplied by the pulse factor. The result never exceeds
                    // the colour's alpha, so it stays within 0..255.
                    System.Drawing.Pen p = new System.Drawing.Pen(System.Drawing.Color.FromArgb((int)(alpha * m.color.A * 100.0 / (100 + 50 * c)), m.color));
                    c++;
                    p.Width = 0.2f * fieldsize.X;
                    p.EndCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor;
                    p.StartCap = System.Drawing.Drawing2D.LineCap.Round;
                    p.LineJoin = LineJoin.Round;
                    List<int> path;
                    path = model.path();
                    Point[] pnts;
                    pnts = new Point[path.Count];
                    // Field centres depend on viewAngle through getLocation, so arrows follow a
                    // rotated numbering.
                    pnts[0] = getLocationCenter(path[0]);
                    for (int j = 1; j < path.Count; j++)
                    {
                        pnts[j] = getLocationCenter(path[j]);
                    }
                    // A cardinal spline with tension 0.4 rounds the bends of multi-step paths; the
                    // end cap draws the arrow head.
                    e.Graphics.DrawCurve(p, pnts, 0.4f);
                    p.Dispose();
                }
            }

            // The lifted piece is drawn last so it appears above everything, with the grab offset
            // keeping it under the cursor.
            if (mouseMoving)
            {
                drawPiece(e.Graphics, mouseDragPiece, new Point(mouseLocation.X - mouseOffset.X, mouseLocation.Y - mouseOffset.Y), true);
            }

            // Piece currently moving in showMove, drawn at its interpolated position.
            if (moveAnimation)
            {
                drawPiece(e.Graphics, mouseDragPiece, new Point(Convert.ToInt32(animationLocationFrom.X), Convert.ToInt32(animationLocationFrom.Y)), true);
            }

            // The frame counter is drawn in the top-left corner of the control.
            if (inFrameRateTest)
            {
                animationFrameCounter = animationFrameCounter + 1;
                e.Graphics.DrawString(Convert.ToString(animationFrameCounter),
                    f,
                    new System.Drawing.SolidBrush(System.Drawing.Color.Red), new Point(0, 0));
                TimeSpan TD;
                TD = DateTime.Now - frameRateTestStart;
                // Invalidating from inside the paint handler queues the next paint at once; this
                // is what runs the test loop.
                this.Invalidate();
                // The rate is frames divided by elapsed seconds, e.g. 120 frames in 2.05 s reports
                // about 58.5.
                if (TD.TotalSeconds > 2)
                {
                    inFrameRateTest = false;
                    if (frameRateTestDone != null)
                        frameRateTestDone(this, animationFrameCounter / TD.TotalSeconds);
                }
            }
            f.Dispose();
            hlPen.Dispose();
        }

        /// <summary>
        /// Puts the lifted piece back on its start field and ends the drag.
        /// </summary>
        private void cancelDrag()
        {
            brd[mouseDragStartField] = mouseDragPiece;
            mouseMoving = false;
            Invalidate();
        }

        /// <summary>
        /// Set whenever start or end fields have been marked. Each highlightClear overload resets
        /// it, and MouseUp uses it to decide whether to clear move-start marks.
        /// </summary>
        bool highLightStartMovesActivated = false;
        /// <summary>
        /// Replaces the move-start marks with the start field of every move in movelist, leaving
        /// other flags untouched.
        /// </summary>
        private void highlightStartMoveFields()
        {
            highlightClear(enHighlightField.moveStart);
            for (int i = 0; i < movelist.Count; i++)
            {
                
                highLightFields[movelist.Item(i).startPos] |= enHighlightField.moveStart;   
            }
            highLightStartMovesActivated = true;
        }

        /// <summary>
        /// Marks the end field of every move that starts at fieldStart, after clearing old end
        /// marks.
        /// </summary>
        private void highlightEndMoveFields(int fieldStart)
        {
            highlightClear(enHighlightField.moveEnd);
            for (int i = 0; i < movelist.Count; i++)
            {
                if (movelist.Item(i).startPos == fieldStart)
                {
                    highLightFields[movelist.Item(i).endPos] |= enHighlightField.moveEnd;
                }
            }
            highLightStartMovesActivated = true;
        }

        /// <summary>
        /// Clears one flag type on fields 1..50 by bit masking, so other flags stay.
        /// highLightFields has 51 entries and index 0 is never used.
        /// </summary>
        void highlightClear(enHighlightField tp)
        {
            for (int i = 1; i <= 50; i++)
            {
                highLightFields[i] &= ~tp;
            }
            highLightStartMovesActivated = false;
        }

        /// <summary>
        /// Resets every flag on every field.
        /// </summary>
        void highlightClear()
        {
            for (int i = 1; i <= 50; i++)
            {
                highLightFields[i] = enHighlightField.empty;
            }
            highLightStartMovesActivated = false;
        }
        
       // Animation
       public void showMove(string guideMove)
       {
           PointF dir;
           float Time;
           float freezeFactor;
           dir = new PointF();
           
           // Parses the move and plays it step by step on the UI thread; the method returns only
           // when the piece has reached the last field.
           clsMove model = new clsMove(guideMove);

           List<int> path;
           path = model.path();
           // Seconds since the previous animation frame, which may come from an earlier showMove.
           Time = (float)(System.DateTime.Now - animationLastTime).TotalSeconds;

           freezeFactor = 1;
           // If the previous animation ended less than 0.8 s ago, the speed triples, so moves in
           // quick succession play faster.
           if (Time < 0.8)
           {
               freezeFactor = 3;
           }

            // The piece leaves its start field first so the board paint does not show it twice
            // while it moves.
            mouseDragPiece = brd[path[0]];
            brd[path[0]] = piecetype.empty;
            animationFrameCounter = 0;
            moveAnimation = true;
            // One pass per segment of the path; a capture sequence with several jumps animates
            // each jump in turn.
            for (int i = 0; i < path.Count - 1; i++)
            {

                animationLastTime = System.DateTime.Now;
                animationLocationFrom = getLocation(path[i]);
                animationLocationTo = getLocation(path[i + 1]);
                highlightClear(enHighlightField.lastmove);
                // This overwrites all flags on the destination field with lastmove. After the loop
                // only the final field keeps the mark, because each step clears the previous one.
                highLightFields[path[i + 1]] = enHighlightField.lastmove;
                dir.X = Math.Sign(animationLocationTo.X - animationLocationFrom.X);
                dir.Y = Math.Sign(animationLocationTo.Y - animationLocationFrom.Y);
                // Only diagonal steps are animated; a step where either direction component is
                // zero jumps straight to the next segment.
                if ((dir.X!=0) && (dir.Y!=0)) 
                {
                    while (true)
                    {
                        // Update paints pending invalidated areas synchronously, which is what
                        // makes each loop pass a visible frame.
                        this.Update();

                        float animationSeconds;

                        // The time step comes from the real frame duration, so the speed does not
                        // depend on the frame rate.
                        animationSeconds = (float)(DateTime.Now - animationLastTime).TotalSeconds;
                        animationLastTime = System.DateTime.Now;
                        this.Invalidate(new Rectangle(
                            (int)animationLocationFrom.X + padding.X, 
                            (int)animationLocationFrom.Y + padding.Y - imageWidth / 6, 
                            imageWidth, 
                            imageWidth + imageWidth / 6));
                        // Speed is 8 field widths per second, or 24 with freezeFactor 3; a
                        // 31-pixel field at a 20 ms frame moves about 5 pixels.
                        animationLocationFrom.X = animationLocationFrom.X + animationSeconds * dir.X * fieldsize.X * 8 * freezeFactor;
                        animationLocationFrom.Y = animationLocationFrom.Y + animationSeconds * dir.Y * fieldsize.Y * 8 * freezeFactor;

                        this.Invalidate(new Rectangle(
                            (int)animationLocationFrom.X, 
                            (int)animationLocationFrom.Y - imageWidth / 6, 
                            imageWidth, 
                            imageWidth + imageWidth / 6));

                        // The loop stops once the position has passed the target on either axis,
                        // i.e. the remaining distance has the opposite sign to the direction.
                        if ((animationLocationTo.X - animationLocationFrom.X) * dir.X < 0) break;
                        if ((animationLocationTo.Y - animationLocationFrom.Y) * dir.Y < 0) break;
                    }
                }

            }
            // Repaints the area around the final position.
            this.Invalidate(new Rectangle((int)animationLocationFrom.X + padding.X,
                                          (int)animationLocationFrom.Y + padding.Y,
                                          fieldsize.X, 
                                          fieldsize.Y));

            moveAnimation = false;
            // The piece is put on the last field of the path only; other fields on the path are
            // not changed here.
            brd[path[path.Count - 1]] = mouseDragPiece;
       }

        // Events
       private void Usercontrol_MouseWheel(object sender, MouseEventArgs e)
       {
           bool cancelDrag = false;
           // Extra (X) mouse buttons are ignored.
           if (e.Button == MouseButtons.XButton1) return;
           if (e.Button == MouseButtons.XButton2) return;
           // The field under the cursor, or -1, is passed on; the cancelDrag value a handler
           // returns is not used for the wheel.
           int fieldNr = getFieldNr(e.Location);
           if (fieldMouseWheel != null)
           {
               fieldMouseWheel(sender, e, fieldNr, ref cancelDrag);
           }
       }

       /// <summary>
       /// Decides between setup mode (only the event), a click off the board or on a field with no
       /// move (highlight possible start fields), a single-click move, and the start of a drag.
       /// </summary>
       private void Usercontrol_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            bool cancelDrag = false;
            bool found = false;
            int uniqueStart=0;
            int uniqueEnd=0;
            // Extra (X) mouse buttons are ignored for moves and do not raise fieldMouseDown.
            if (e.Button == MouseButtons.XButton1) return;
            if (e.Button == MouseButtons.XButton2) return;

            int fieldNr = getFieldNr(e.Location);
            // Subscribers see the click first and can set cancelDrag to suppress the move logic
            // below.
            if (fieldMouseDown != null)
            {
                fieldMouseDown(sender, e, fieldNr, ref cancelDrag);
            }
            // In setup mode nothing happens beyond the fieldMouseDown event.
            if (setupMode)
            {
            }
            else
            {

                if (cancelDrag)
                {
                    return;
                }
                // A click off the board or on a light square shows where moves can start.
                if (fieldNr < 0)
                {
                    highlightStartMoveFields();
                    Invalidate();
                }
                else{
                    // Destinations are tried before origins. For example, when two pieces can
                    // reach field 23 but only one move starts at 28, clicking 23 goes on to the
                    // origin check, and clicking 28 plays that move.
                    if (singleClickMove) {
                        for (int i = 0; i < movelist.Count; i++)
                        {

                            if (movelist.Item(i).endPos == fieldNr) uniqueEnd++;
                            
                        }
                        // Only an unambiguous destination plays the move; showMove runs before
                        // moveDone, so the board is already updated when listeners run.
                        if (uniqueEnd == 1)
                        {
                            for (int i = 0; i < movelist.Count; i++)
                            {
                                if (movelist.Item(i).endPos == fieldNr)
                                {
                                    showMove(movelist.Item(i).strMove);
                                    moveEventArgs mvE = new moveEventArgs(i, movelist.Item(i));
                                    if (moveDone != null) moveDone(this, mvE); 
                                    
                                    return;
                                }
                            }
                        }
                        // If the destination was ambiguous or absent, a single move starting at
                        // this field is played instead.
                        for (int i = 0; i < movelist.Count; i++)
                        {
                            if (movelist.Item(i).startPos == fieldNr) uniqueStart++;
                        }
                        if (uniqueStart == 1) { 
                            for (int i = 0; i < movelist.Count; i++)
                            {
                                if (movelist.Item(i).startPos == fieldNr)
                                {
                                    showMove(movelist.Item(i).strMove);
                                    moveEventArgs mvE = new moveEventArgs(i, movelist.Item(i));
                                    if (moveDone != null) moveDone(this, mvE);

                                    return;
                                }
                            }
                        }
                    }
                    // Any move starting here allows a drag, even when several do.
                    for (int i = 0; i < movelist.Count; i++)
                    {
                        if (movelist.Item(i).startPos == fieldNr)
                        {
                            found = true;
                        }
                    }
                    // A field without moves highlights all valid start fields as a hint.
                    if (!found)
                    {
                        highlightStartMoveFields();
                        this.Invalidate();
                    }
                    else
                    {
                        // The piece is lifted from brd and drawn at the cursor until MouseUp
                        // either drops it or cancelDrag restores it.
                        mouseMoving = true;
                        mouseDragPiece = brd[fieldNr];
                        mouseDragStartField = fieldNr;
                        brd[fieldNr] = piecetype.empty;
                        mouseLocation = e.Location;
                        // Offset from the field's top-left corner; paint subtracts it from the
                        // cursor so the piece does not jump when grabbed.
                        mouseOffset = new Point(e.Location.X - getLocation(fieldNr).X, e.Location.Y - getLocation(fieldNr).Y);
                        highlightEndMoveFields(fieldNr);
                        Invalidate();
                    }
                }
            }
        }

        /// <summary>
        /// While dragging, it tracks the cursor, moves the mouse-over frame to the target field,
        /// and invalidates only the old and new piece areas plus the affected fields.
        /// </summary>
        private void Usercontrol_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            Point lastPosition;

            if (mouseMoving)
            {

                lastPosition = mouseLocation;
                mouseLocation = e.Location;

                // When the cursor is off the board or still on the start field, the target is
                // taken from the centre of the dragged image instead; this lets a drop be aimed by
                // the piece rather than by the grab point.
                int field = getFieldNr(e.Location);
                if ((field == -1) || (field == mouseDragStartField))
                {
                    field = getFieldNr(new Point(e.Location.X - mouseOffset.X + imageWidth/2, e.Location.Y - mouseOffset.Y + imageWidth / 2));
                }
                // Any field that loses its mouse-over frame forces a full repaint.
                for (int i = 1; i <= 50; i++)
                {
                    if ((i!=field) && ((highLightFields[i] & enHighlightField.mouseover)>0)) Invalidate();
                }
                
                // The frame is shown only on fields marked as a possible end of the current drag.
                highlightClear(enHighlightField.mouseover);
                if (field > 0)
                {
                    Point l;
                    l = getLocation(field);
                    
                    Invalidate(new Rectangle(l.X, l.Y-imageWidth/6, fieldsize.X, fieldsize.Y+imageWidth/6));
                    if ((highLightFields[field] & enHighlightField.moveEnd) > 0) highLightFields[field] |= enHighlightField.mouseover;
                }
                // Both the previous and the new piece positions are invalidated, including the
                // extra height a king's raised second image needs.
                Invalidate(new Rectangle(lastPosition.X - mouseOffset.X + padding.X, 
                                                     lastPosition.Y - mouseOffset.Y + padding.Y - imageWidth/6, 
                                                     imageWidth, 
                                                     imageWidth + imageWidth/6));
                Invalidate(new Rectangle(mouseLocation.X - mouseOffset.X + padding.X, 
                                                     mouseLocation.Y - mouseOffset.Y + padding.Y - imageWidth/6, 
                                                     imageWidth, 
                                                     imageWidth + imageWidth/6));
            }
        }

        /// <summary>
        /// Ends a drag: it looks for a move from the start field to the drop field, drops the piece
        /// and raises moveDone, or puts the piece back if there is no such move.
        /// </summary>
        private void Usercontrol_MouseUp(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            if (mouseMoving)
            {
                // Uses the cursor position only, not the image-centre fallback from MouseMove, to
                // find the drop field.
                int endPosition = getFieldNr(e.Location);

                int moveIndex = -1;
                int amount = 0;
                mouseMoving = false;
                // If several moves share the same start and end, amount counts them and moveIndex
                // keeps the last one.
                for (int i = 0; i < movelist.Count; i++)
                {
                    if ((movelist.Item(i).startPos == mouseDragStartField) && (movelist.Item(i).endPos == endPosition))
                    {
                        moveIndex = i;
                        amount++;
                    }
                }
                highlightClear(enHighlightField.moveEnd);
                highlightClear(enHighlightField.mouseover);
                Invalidate();
                // No matching move: cancelDrag restores the piece on its start field.
                if (amount == 0)
                {
                    cancelDrag();
                    return;
                }
                // Only the destination is set on brd here; any other board change is left to
                // moveDone listeners.
                brd[endPosition] = mouseDragPiece;
                moveEventArgs e2 = new moveEventArgs(moveIndex, movelist.Item(moveIndex));
                if (moveDone != null) moveDone(this, e2); 
            }
            // Start-field marks shown after a click are removed when the button is released.
            if (highLightStartMovesActivated)
            {
                highlightClear(enHighlightField.moveStart);
                Invalidate();
            }
        }
        /// <summary>
        /// Field data for fieldClicked.
        /// </summary>
        public class fieldEventArgs : System.EventArgs
        {
            public int x;
            public int y;
            public int position;
        }
        /// <summary>
        /// moveIndex is the position of move in movelist at the time the move was chosen.
        /// </summary>
        public class moveEventArgs : System.EventArgs
        {
            public int moveIndex;
            public clsMove move;
            public moveEventArgs(int mi, clsMove m)
            {
                moveIndex = mi;
                move = m;
            }
        }

        /// <summary>
        /// Reports the background colour now in effect after a mode or colour change.
        /// </summary>
        public delegate void backgroundColorChangedHandler(object sender, System.Drawing.Color e);
        public delegate void fieldEventHandler(object sender, fieldEventArgs e);
        public delegate void moveEventHandler(object sender, moveEventArgs e);
        /// <summary>
        /// cancelDrag is passed by reference so a subscriber can stop the control's own mouse-down
        /// move handling.
        /// </summary>
        public delegate void fieldMouseDownHandler(object sender, System.Windows.Forms.MouseEventArgs e, int fieldNr, ref bool cancelDrag);

        /// <summary>
        /// frameRate is frames per second measured during frameRateTest.
        /// </summary>
        public delegate void frameRateTestDoneHandler(object sender, double frameRate);

        /// <summary>
        /// Geometry depends on the control size, so a resize forces a full repaint.
        /// </summary>
        private void Usercontrol_Resize(object sender, EventArgs e)
        {
            Invalidate();
        }

        private void ctlBoard_MouseClick(object sender, MouseEventArgs e)
        {
            fieldEventArgs f = new fieldEventArgs();
            f.x = 10;
            f.y = 20;
            f.position = 25;
            if (fieldClicked != null) fieldClicked(this, f);
        }

        private void ctlBoard_Load(object sender, EventArgs e)
        {

        }

        private void pictureBox1_Click(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Runs while pulsing arrows are active, so their fade is repainted over time.
        /// </summary>
        private void timer1_Tick(object sender, EventArgs e)
        {
            render();
        }
    }
}
