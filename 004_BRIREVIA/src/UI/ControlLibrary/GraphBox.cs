/*
 * Draws a line graph into a bitmap held by a docked picture box, and opens a settings dialog from
 * the picture box's context menu. Every public setter stores its value and then calls
 * RefreshGraph. RefreshGraph first reloads the argument and value arrays from DataSource through
 * RetrieveData, when a table and both column names are set, and then redraws the whole bitmap from
 * scratch. The drawing puts a title band and an optional values summary box at the top, then fits
 * axes, guide lines, ticks, point marks and connecting lines into the remaining area through a
 * PointToGraph mapping. The arrays, limits and colours sit in fields shared by the properties and
 * the drawing code.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Data;

namespace BRIREVIA.UI.ControlLibrary
{
    public partial class GraphBox : UserControl
    {
        #region Fields

        private string _title;
        private string _argumentAxisTitle;
        private string _valueAxisTitle;
        /// <summary>
        /// Value levels drawn as horizontal lines across the argument span; with
        /// AutoDetectLimitValues they also widen the value axis range.
        /// </summary>
        private float[] _horizontalGuideLines;
        /// <summary>
        /// Argument positions drawn as vertical lines across the value range; they are not labelled
        /// and do not affect the axis limits.
        /// </summary>
        private float[] _verticalGuideLines;
        private Color _guideLinesColor = Color.Blue;
        /// <summary>
        /// Parallel to _values: entry i of each array forms one point. The first and last entries
        /// are read as the ends of the argument axis, so the array is expected in ascending order.
        /// </summary>
        private float[] _arguments;
        private float[] _values;
        private Color _backColorGradientColor1 = Color.White;
        private Color _backColorGradientColor2 = Color.Green;
        private bool _useGradientColor = false;
        /// <summary>
        /// Manual value axis limits, returned by the properties only when AutoDetectLimitValues is
        /// off or Values is null.
        /// </summary>
        private float _valueAxisMinimum = 0;
        private float _valueAxisMaximum = 100;
        private Color _titleColor = Color.DarkGreen;
        /// <summary>
        /// When this table and both column-name fields are non-null, every redraw rebuilds
        /// _arguments and _values from its rows.
        /// </summary>
        private DataTable _dataSource;
        private string _argumentAxisDataMember;
        private string _valueAxisDataMember;
        private GraphDataMark _valueMarkStyle = GraphDataMark.Circle;
        private Color _valueMarkColor = Color.Red;
        private bool _showValues = true;
        private Color _valueLinesColor = Color.Gray;
        private bool _showGuideLines = true;
        private bool _showValueLines = true;
        private Color _valuesBoxForeColor = Color.Black;
        private Color _valuesBoxBackColor = Color.White;
        private Color _valuesBoxShadow = Color.Black;
        private Color _axisColor = Color.Brown;
        private bool _autoDetectLimitValues = false;

        #endregion

        public GraphBox()
        {
            // Creates pictureBox1, so it must run before the bitmap below is assigned to it.
            InitializeComponent();
            // The image matches the control size at construction. Each later redraw replaces it
            // with a bitmap of the current size and disposes it.
            pictureBox1.Image = new Bitmap(this.Width, this.Height);
            // With no data yet, this first draw fills in only the background and the title band.
            RefreshGraph();
        }

        #region Properties

        [Description("رنگ خطوط راهنما.")]
        public Color GuideLinesColor
        {
            get { return _guideLinesColor; }
            // Like every setter here, this redraws at once, so setting several properties in a row
            // redraws once per property; while a DataSource is configured, each redraw also
            // re-reads every row.
            set { _guideLinesColor = value; RefreshGraph(); }
        }

        [Description("رنگ پس‌زمینهٔ نمودار.")]
        public Color BackColorGradientColor1
        {
            get { return _backColorGradientColor1; }
            set { _backColorGradientColor1 = value; RefreshGraph(); }
        }

        [Description("رنگ پس‌زمینهٔ نمودار.")]
        public Color BackColorGradientColor2
        {
            get { return _backColorGradientColor2; }
            set { _backColorGradientColor2 = value; RefreshGraph(); }
        }

        [Description("تعیین میشود که آیا از رنگ‌های گرادیان استفاده شود یا خیر.")]
        [DefaultValue(false)]
        public bool UseGradientColor
        {
            get { return _useGradientColor; }
            set { _useGradientColor = value; RefreshGraph(); }
        }

        [Description("مینیمم مقدار محور مقدار.")]
        [DefaultValue(0F)]
        public float ValueAxisMinimum
        {
            get
            {
                // Auto mode scans Values and the horizontal guides on every read. For example,
                // Values {3.2, 7.9} with guides {5} give a minimum of 3.2, floored to 3. An empty
                // Values array with no guides leaves float.MaxValue.
                if (Values != null && AutoDetectLimitValues)
                {
                    float minimum = float.MaxValue;
                    foreach (float value in Values)
                        if (value < minimum)
                            minimum = value;
                    if (HorizontalGuideLines != null)
                        foreach (float value in HorizontalGuideLines)
                            if (value < minimum)
                                minimum = value;
                    return (float)Math.Floor(minimum);
                }
                else
                    return _valueAxisMinimum;
            }
            // The value is stored even while auto mode is on; it comes back into use once auto
            // mode is turned off or Values becomes null.
            set { _valueAxisMinimum = value; RefreshGraph(); }
        }

        [Description("ماکزیمم مقدار محور مقدار.")]
        [DefaultValue(100F)]
        public float ValueAxisMaximum
        {
            get
            {
                // Mirrors the minimum: with Values {3.2, 7.9} and guides {5}, the maximum 7.9 is
                // rounded up to 8.
                if (Values != null && AutoDetectLimitValues)
                {
                    float maximum = float.MinValue;
                    foreach (float value in Values)
                        if (value > maximum)
                            maximum = value;
                    if (HorizontalGuideLines != null)
                        foreach (float value in HorizontalGuideLines)
                            if (value > maximum)
                                maximum = value;
                    return (float)Math.Ceiling(maximum);
                }
                else
                    return _valueAxisMaximum;
            }
            set { _valueAxisMaximum = value; RefreshGraph(); }
        }

        [Description("عنوان نمودار.")]
        public string Title
        {
            get { return _title; }
            set { _title = value; RefreshGraph(); }
        }

        [Description("رنگ عنوان.")]
        public Color TitleColor
        {
            get { return _titleColor; }
            set { _titleColor = value; RefreshGraph(); }
        }

        [Description("عنوان محور خطوط اتحنا.")]
        public string ArgumentAxisTitle
        {
            get { return _argumentAxisTitle; }
            set { _argumentAxisTitle = value; RefreshGraph(); }
        }

        [Description("عنوان محور مقدار.")]
        public string ValueAxisTitle
        {
            get { return _valueAxisTitle; }
            set { _valueAxisTitle = value; RefreshGraph(); }
        }

        public float[] HorizontalGuideLines
        {
            get { return _horizontalGuideLines; }
            set { _horizontalGuideLines = value; RefreshGraph(); }
        }

        public float[] VerticalGuideLines
        {
            get { return _verticalGuideLines; }
            set { _verticalGuideLines = value; RefreshGraph(); }
        }

        [Description("خطوط اتحنا.")]
        public float[] Arguments
        {
            get { return _arguments; }
            // While DataSource and both column names are set, the RefreshGraph call here runs
            // RetrieveData, which overwrites the array just assigned with the table rows.
            set { _arguments = value; RefreshGraph(); }
        }

        [Description("مقادیر نمودار.")]
        public float[] Values
        {
            get { return _values; }
            set { _values = value; RefreshGraph(); }
        }

        [Description("جدولی که از آن برای تعیین مقادیر استفاده خواهد شد.")]
        public DataTable DataSource
        {
            get { return _dataSource; }
            set { _dataSource = value; RefreshGraph(); }
        }

        [Description("ستونی از جدول که برای محور خطوط اتحنا استفاده خواهد شد.")]
        public string ArgumentAxisDataMember
        {
            get { return _argumentAxisDataMember; }
            set { _argumentAxisDataMember = value; RefreshGraph(); }
        }

        [Description("ستونی از جدول که برای محور مقدار استفاده خواهد شد.")]
        public string ValueAxisDataMember
        {
            get { return _valueAxisDataMember; }
            set { _valueAxisDataMember = value; RefreshGraph(); }
        }

        [Description("ظاهر علامت نقاط مشخص شده در هر یک از بخش های نمودار.")]
        [DefaultValue(GraphDataMark.Circle)]
        public GraphDataMark ValueMarkStyle
        {
            get { return _valueMarkStyle; }
            set { _valueMarkStyle = value; RefreshGraph(); }
        }

        [Description("رنگ علامت نقاط مشخص شده در هر یک از بخش های نمودار.")]
        public Color ValueMarkColor
        {
            get { return _valueMarkColor; }
            set { _valueMarkColor = value; RefreshGraph(); }
        }

        [Description("تعیین میشود که آیا مقادیر در کادر نموداری معرفی خواهند شد یا خیر.")]
        [DefaultValue(true)]
        public bool ShowValues
        {
            get { return _showValues; }
            set { _showValues = value; RefreshGraph(); }
        }

        [Description("رنگ خطوط اتصال نقاط نمودار.")]
        public Color ValueLinesColor
        {
            get { return _valueLinesColor; }
            set { _valueLinesColor = value; RefreshGraph(); }
        }

        [Description("تعیین میشود که آیا خطوط راهنما نمایش داده خواهند شد یا خیر.")]
        [DefaultValue(true)]
        public bool ShowGuideLines
        {
            get { return _showGuideLines; }
            set { _showGuideLines = value; RefreshGraph(); }
        }

        [Description("تعیین میشود که آیا خطوط حاوی نقاط نمودار نمایش داده خواهند شد یا خیر.")]
        [DefaultValue(true)]
        public bool ShowValueLines
        {
            get { return _showValueLines; }
            set { _showValueLines = value; RefreshGraph(); }
        }

        [Description("رنگ متن کادر معرفی مقادیر.")]
        public Color ValuesBoxForeColor
        {
            get { return _valuesBoxForeColor; }
            set { _valuesBoxForeColor = value; RefreshGraph(); }
        }

        [Description("رنگ زمینهٔ کادر معرفی مقادیر.")]
        public Color ValuesBoxBackColor
        {
            get { return _valuesBoxBackColor; }
            set { _valuesBoxBackColor = value; RefreshGraph(); }
        }

        [Description("رنگ سایهٔ کادر معرفی مقادیر.")]
        public Color ValuesBoxShadow
        {
            get { return _valuesBoxShadow; }
            set { _valuesBoxShadow = value; RefreshGraph(); }
        }

        [Description("رنگ محورهای نمودار.")]
        public Color AxisColor
        {
            get { return _axisColor; }
            set { _axisColor = value; RefreshGraph(); }
        }

        [Description("تصویر نمودار.")]
        public Image GraphImage
        {
            // Returns the bitmap drawn by the last redraw. It is replaced and disposed on every
            // property change, so a held reference stops tracking the control.
            get { return pictureBox1.Image; }
        }

        private float _minimumArgument
        {
            // Throws on an empty array; RefreshGraph reads this only after checking that Arguments
            // has at least one element.
            get { return _arguments[0]; }
        }

        private float _maximumArgument
        {
            get { return _arguments[_arguments.Length - 1]; }
        }

        [DefaultValue(false)]
        [Description("تعیین میشود منظور از خطوط راهنما حدود مقادیر و محور مقدار باید با حدود خطوط راهنما و مقادیر منطبق شود یا خیر.")]
        public bool AutoDetectLimitValues
        {
            get { return _autoDetectLimitValues; }
            // Changing this changes what ValueAxisMinimum and ValueAxisMaximum return, and
            // therefore the tick range and the point mapping on the next redraw.
            set { _autoDetectLimitValues = value; RefreshGraph(); }
        }

        #endregion

        #region Methods

        /// <summary>
        /// Rebuilds both arrays from the DataSource rows, one slot per row, keeping only rows where
        /// both the argument column and the value column parse as float, and trims the unused
        /// slots. Does nothing when DataSource or either column name is null, so arrays set
        /// directly stay in place.
        /// </summary>
        public void RetrieveData()
        {
            float value, argument;
            int index = 0;
            if (DataSource != null && _argumentAxisDataMember != null && _valueAxisDataMember != null)
            {
                // Sized for every row, then cut down to the number of rows that parsed, so the two
                // arrays always end with equal length.
                _arguments = new float[DataSource.Rows.Count];
                _values = new float[DataSource.Rows.Count];
                foreach (DataRow row in _dataSource.Rows)
                    if (float.TryParse(row[_argumentAxisDataMember].ToString(), out argument) && float.TryParse(row[_valueAxisDataMember].ToString(), out value))
                    {
                        // Writes the fields rather than the Arguments and Values properties,
                        // because their setters call RefreshGraph, which calls this method again.
                        _arguments[index] = argument;
                        _values[index] = value;
                        index++;
                    }
                Array.Resize(ref _arguments, index);
                Array.Resize(ref _values, index);
            }
        }

        public void ResetData()
        {
            // Clearing the table keeps the next RetrieveData from refilling the arrays; the column
            // names stay, so assigning a new table reloads from the same columns.
            _dataSource = null;
            _values = _arguments = null;
            RefreshGraph();
        }

        public void RefreshGraph()
        {
            // Runs before anything is drawn, so the arrays used below always reflect the current
            // table rows when a table is configured.
            RetrieveData();
            float titleHeight = 0;
            pictureBox1.Show();
            Image oldImage = pictureBox1.Image;
            // A control with zero width or height makes the Bitmap constructor throw
            // ArgumentException. The new bitmap is assigned before the old one is disposed, so the
            // picture box never holds a disposed image.
            pictureBox1.Image = new Bitmap(this.Width, this.Height);
            oldImage.Dispose();
            // Drawing goes into the bitmap the picture box already displays; the picture box shows
            // the finished picture when it next repaints.
            Graphics graphic = Graphics.FromImage(pictureBox1.Image);
            graphic.Clear(this.BackColor);
            // The gradient runs vertically, with color 1 at the top edge and color 2 at the
            // bottom. It fills the surface only when UseGradientColor is set; otherwise the plain
            // BackColor clear stays.
            Brush backColorBrush = new System.Drawing.Drawing2D.LinearGradientBrush(new Point(this.Width / 2, 0), new Point(this.Width / 2, this.Height), BackColorGradientColor1, BackColorGradientColor2);
            if (UseGradientColor)
                graphic.FillRectangle(backColorBrush, new Rectangle(0, 0, this.Width, this.Height));
            Font resultsTextFont = this.Font;
            // The title font is the control font enlarged by 8 points.
            Font hugeFont = new Font(this.Font.Name, this.Font.Size + 8);
            Brush titleStringBrush = new SolidBrush(TitleColor);
            Rectangle titleStringRectangle = new Rectangle(0, 0, this.Width, (int)graphic.MeasureString(Title, hugeFont).Height + 4);
            // titleHeight counts the vertical space used by the bands at the top; the plot area
            // starts 30 pixels below its final value.
            titleHeight = titleStringRectangle.Height;
            StringFormat centerStringFormat = new StringFormat();
            centerStringFormat.Alignment = StringAlignment.Center;
            centerStringFormat.LineAlignment = StringAlignment.Center;
            graphic.DrawString(Title, hugeFont, titleStringBrush, titleStringRectangle, centerStringFormat);
            // Axes, guides and points are only drawn when both arrays exist and there is an
            // argument; otherwise the bitmap holds just the background and title.
            if (Arguments != null && Values != null && Arguments.Length > 0)
            {
                if (ShowValues)
                {
                    centerStringFormat.Trimming = StringTrimming.Word;
                    string valuesText = string.Empty;
                    float lastValue = 0;
                    bool changed = false;
                    if (Values != null)
                        foreach (float value in Values)
                        {
                            // The first value gets no arrow; each later value is prefixed by its
                            // change from the previous one. Values {5, 7, 7, 3} give "5 ▲7 ►7 ▼3"
                            // after the trailing space is trimmed.
                            if (changed)
                                if (value > lastValue)
                                    valuesText += "▲";
                                else
                                    if (value < lastValue)
                                        valuesText += "▼";
                                    else
                                        valuesText += "►";
                            lastValue = value;
                            changed = true;
                            valuesText += value.ToString() + " ";
                        }
                    valuesText = valuesText.TrimEnd();
                    // The text is measured wrapped to 24 pixels less than the control width, and
                    // 17 pixels are added to the height, which leaves room for the 5-pixel inset
                    // above and below the inner box.
                    Rectangle resultsBox = new Rectangle(0, (int)titleHeight, this.Width, (int)graphic.MeasureString(valuesText, resultsTextFont, this.Width - 24, centerStringFormat).Height + 17);
                    // Pushes the plot area down below the summary box.
                    titleHeight += resultsBox.Height;
                    Brush boxBackColorBrush = new SolidBrush(ValuesBoxBackColor);
                    Brush boxShadowBrush = new SolidBrush(ValuesBoxShadow);
                    Rectangle valuesTextBox = new Rectangle(resultsBox.Left + 10, resultsBox.Top + 5, resultsBox.Width - 20, resultsBox.Height - 10);
                    // The shadow is offset 2 pixels right and down and is filled first, so the box
                    // drawn over it leaves only an L-shaped edge visible.
                    Rectangle valuesTextShadow = new Rectangle(valuesTextBox.Left + 2, valuesTextBox.Top + 2, valuesTextBox.Width, valuesTextBox.Height);
                    graphic.FillRectangle(boxShadowBrush, valuesTextShadow);
                    graphic.FillRectangle(boxBackColorBrush, valuesTextBox);
                    graphic.DrawRectangle(new Pen(ValuesBoxShadow, 1), valuesTextBox);
                    Brush valuesTextBrush = new SolidBrush(ValuesBoxForeColor);
                    graphic.DrawString(valuesText, resultsTextFont, valuesTextBrush, valuesTextBox, centerStringFormat);
                }
                // Leaves a 30-pixel margin on each side below the top bands. For example, a 357 x
                // 316 control with a 30-pixel title and no values box gives a plot rectangle at
                // (30, 60) sized 297 x 226.
                Rectangle contentRectangle = new Rectangle(30, (int)titleHeight + 30, this.Width - 60, (int)(this.Height - titleHeight) - 60);
                Pen axisPen = new Pen(_axisColor);
                // The X and Y methods of this object turn arguments and values into pixel
                // coordinates inside contentRectangle; every position drawn below goes through
                // them.
                PointToGraph graphPointer = new PointToGraph(contentRectangle, ValueAxisMinimum, ValueAxisMaximum, _minimumArgument, _maximumArgument);

                Font axisValuesFont = new Font("Arial", 7);
                centerStringFormat.Alignment = StringAlignment.Near;
                if (ShowGuideLines && HorizontalGuideLines != null)
                    foreach (float horizontalGuide in HorizontalGuideLines)
                    {
                        // Each horizontal guide spans from the first to the last argument, and its
                        // value is written with two decimals 2 pixels to the right of the span's
                        // end.
                        Point start = new Point((int)graphPointer.X(_minimumArgument), (int)graphPointer.Y(horizontalGuide));
                        Point end = new Point((int)graphPointer.X(_maximumArgument), (int)graphPointer.Y(horizontalGuide));
                        graphic.DrawLine(new Pen(GuideLinesColor), start, end);
                        graphic.DrawString(horizontalGuide.ToString("0.00"), axisValuesFont, new SolidBrush(GuideLinesColor), new PointF(graphPointer.X(_maximumArgument) + 2, graphPointer.Y(horizontalGuide)), centerStringFormat);
                    }
                if (ShowGuideLines && VerticalGuideLines != null)
                    foreach (float verticalGuide in VerticalGuideLines)
                    {
                        // Vertical guides run from the value axis minimum to its maximum at the
                        // guide's argument position.
                        Point start = new Point((int)graphPointer.X(verticalGuide), (int)graphPointer.Y(ValueAxisMinimum));
                        Point end = new Point((int)graphPointer.X(verticalGuide), (int)graphPointer.Y(ValueAxisMaximum));
                        graphic.DrawLine(new Pen(_guideLinesColor), start, end);
                    }
                Font axisTitleFont = new Font(this.Font.Name, 8);
                // Ticks step by one unit from the first argument, so fractional arguments get
                // ticks only at whole-unit offsets from the first. A wide range produces one label
                // per unit. The count runs in double, as a float past 2^24 stays put when 1 is
                // added.
                for (double tick = _minimumArgument; tick <= _maximumArgument; tick++)
                {
                    float argument = (float)tick;
                    // Each argument tick is a 4-pixel mark straddling the bottom edge of the plot
                    // rectangle, labelled 8 pixels below the minimum value's position.
                    graphic.DrawLine(axisPen, graphPointer.X(argument), contentRectangle.Bottom - 2, graphPointer.X(argument), contentRectangle.Bottom + 2);
                    graphic.DrawString(argument.ToString(), resultsTextFont, new SolidBrush(_axisColor), graphPointer.X(argument), graphPointer.Y(ValueAxisMinimum) + 8, centerStringFormat);
                }
                centerStringFormat.Alignment = StringAlignment.Near;
                // Value ticks also step by 1. The default 0 to 100 range draws 101 labels down the
                // left margin. Each label is right-aligned against the axis by subtracting its
                // measured width. The count runs in double, as for the argument ticks.
                for (double tick = ValueAxisMinimum; tick <= ValueAxisMaximum; tick++)
                {
                    float value = (float)tick;
                    // Each value tick is a 4-pixel mark straddling the left edge of the plot
                    // rectangle.
                    graphic.DrawLine(axisPen, contentRectangle.Left - 2, graphPointer.Y(value), contentRectangle.Left + 2, graphPointer.Y(value));
                    graphic.DrawString(value.ToString(), resultsTextFont, new SolidBrush(_axisColor), graphPointer.X(_minimumArgument) - graphic.MeasureString(value.ToString(), resultsTextFont).Width, graphPointer.Y(value), centerStringFormat);
                }
                graphic.DrawRectangle(axisPen, contentRectangle);
                Point lastPoint = new Point();
                Pen pointsPen = new Pen(_valueMarkColor);
                Brush valueLinesBrush = new SolidBrush(_valueLinesColor);
                // Runs over the shorter of the two arrays, so trailing entries without a partner
                // are not drawn.
                for (int argumentIndex = 0; argumentIndex < Math.Min(Arguments.Length, Values.Length); argumentIndex++)
                {
                    // For each point, a dashed line of 2 x 1 pixel dashes every 4 pixels runs
                    // across the whole argument span at that point's value level.
                    if (_showValueLines)
                        for (float argument = graphPointer.X(_minimumArgument); argument <= graphPointer.X(_maximumArgument); argument += 4)
                            graphic.FillRectangle(valueLinesBrush, argument, graphPointer.Y(_values[argumentIndex]), 2, 1);
                    // Marks are 8 pixels across and centred on the point; Cross is drawn with the
                    // mark pen, and the other shapes are filled in the mark colour. A style not
                    // listed in this switch draws no mark.
                    switch (_valueMarkStyle)
                    {
                        case GraphDataMark.Circle:
                            graphic.FillEllipse(new SolidBrush(_valueMarkColor), graphPointer.X(_arguments[argumentIndex]) - 4, graphPointer.Y(_values[argumentIndex]) - 4, 8, 8);
                            break;
                        case GraphDataMark.Cross:
                            graphic.DrawLine(pointsPen, graphPointer.X(_arguments[argumentIndex]) - 4, graphPointer.Y(_values[argumentIndex]), graphPointer.X(_arguments[argumentIndex]) + 4, graphPointer.Y(_values[argumentIndex]));
                            graphic.DrawLine(pointsPen, graphPointer.X(_arguments[argumentIndex]), graphPointer.Y(_values[argumentIndex]) - 4, graphPointer.X(_arguments[argumentIndex]), graphPointer.Y(_values[argumentIndex]) + 4);
                            break;
                        case GraphDataMark.Diamond:
                            graphic.FillPolygon(new SolidBrush(_valueMarkColor), new Point[] { new Point((int)graphPointer.X(_arguments[argumentIndex]) - 4, (int)graphPointer.Y(_values[argumentIndex])), new Point((int)graphPointer.X(_arguments[argumentIndex]), (int)graphPointer.Y(_values[argumentIndex]) - 4), new Point((int)graphPointer.X(_arguments[argumentIndex]) + 4, (int)graphPointer.Y(_values[argumentIndex])), new Point((int)graphPointer.X(_arguments[argumentIndex]), (int)graphPointer.Y(_values[argumentIndex]) + 4), });

                            break;
                        case GraphDataMark.Square:
                            graphic.FillRectangle(new SolidBrush(_valueMarkColor), graphPointer.X(_arguments[argumentIndex]) - 4, graphPointer.Y(_values[argumentIndex]) - 4, 8, 8);
                            break;
                    }
                    // Coordinates are truncated to whole pixels; the first point is only stored,
                    // and each later point is joined to the one before it with the mark pen.
                    Point currentPoint = new Point((int)graphPointer.X(_arguments[argumentIndex]), (int)graphPointer.Y(_values[argumentIndex]));
                    if (argumentIndex > 0)
                        graphic.DrawLine(pointsPen, lastPoint, currentPoint);
                    lastPoint = currentPoint;
                }
                valueLinesBrush.Dispose();
                pointsPen.Dispose();
                axisPen.Dispose();
                centerStringFormat.Alignment = StringAlignment.Center;
                centerStringFormat.LineAlignment = StringAlignment.Far;
                // The value axis title is placed one text height in from the left edge, vertically
                // centred on the plot area.
                PointF axisTitleStart = new PointF(graphic.MeasureString(_valueAxisTitle, axisTitleFont).Height, contentRectangle.Top + (contentRectangle.Height / 2));
                graphic.TranslateTransform(axisTitleStart.X, axisTitleStart.Y);
                // The rotation is applied after the translation, so the title turns about its own
                // anchor point and reads from bottom to top.
                graphic.RotateTransform(-90);
                graphic.DrawString(_valueAxisTitle, axisTitleFont, new SolidBrush(_axisColor), 0, 0, centerStringFormat);
                // Clears the rotation so the argument axis title below is drawn upright.
                graphic.ResetTransform();
                centerStringFormat.LineAlignment = StringAlignment.Near;
                // Centred on the control's horizontal middle, with its top set one text height
                // plus 3 pixels above the bottom edge.
                graphic.DrawString(_argumentAxisTitle, axisTitleFont, new SolidBrush(_axisColor), this.Width / 2, this.Height - (int)graphic.MeasureString(_argumentAxisTitle, axisTitleFont).Height - 3, centerStringFormat);
            }
            graphic.Save();
            graphic.Dispose();
        }

        /// <summary>
        /// Hooked to the control's Paint event; the graph is drawn into the picture box bitmap
        /// instead, so nothing is painted here.
        /// </summary>
        private void GraphBox_Paint(object sender, PaintEventArgs e)
        {

        }

        public void ShowContextMenu()
        {
            // The dialog receives this control and is shown modally, so this call returns only
            // after the dialog closes.
            GraphBoxProperties propertyForm = new GraphBoxProperties(this);
            propertyForm.ShowDialog();
        }

        /// <summary>
        /// Click handler of the single item in the context menu attached to pictureBox1.
        /// </summary>
        private void menu1_Click(object sender, EventArgs e)
        {
            ShowContextMenu();
        }

        #endregion
    }
}
