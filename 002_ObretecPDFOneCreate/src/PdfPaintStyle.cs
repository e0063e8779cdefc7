namespace Obretec.PDFOneCreate
{
    using System;
    using System.Drawing;
    using System.Drawing.Drawing2D;

    /// <summary>
    /// Class holding the PDF operators that describe drawing with Pens
    /// and Brush.
    /// </summary>
    internal class PdfPaintStyle
    {
        #region Member Variables

        /// <summary>
        /// Stores dash array of the Pen as string.
        /// </summary>
        public string dashArray;

        /// <summary>
        /// Stores line cap type of the Pen as string.
        /// </summary>
        public string lineCapOperator;

        /// <summary>
        /// Stores stroke width of the Pen as string.
        /// </summary>
        public string lineWidthOperator;

        /// <summary>
        /// Stores line join of the Pen as string.
        /// </summary>
        public string lineJoinOperator;

        /// <summary>
        /// Stores miter limit of the Pen as string.
        /// </summary>
        public string miterLimitOperator;

        /// <summary>
        /// Stores stroke Color of the Pen as string.
        /// </summary>
        public string strokeColor;

        /// <summary>
        /// Stores fill color of the Brush as string
        /// </summary>
        public string fillColor;

        #endregion

        #region Constructor
        /// <summary>
        /// Constructs this objec with the specified Pen, Brush, and ColorSpace
        /// parameters.
        /// </summary>
        /// <param name="pen">Pen to draw PDF shapes.</param>
        /// <param name="brush">Brush to fill inside the PDF shapes.</param>
        public PdfPaintStyle(Pen pen, SolidBrush brush, ToggleState colorSpace)
        {
            SetPen(pen, colorSpace);
            SetBrush(brush, colorSpace);
        }

        /// <summary>
        /// Constructs this objec with the specified Pen, and ColorSpace
        /// parameters.
        /// </summary>
        /// <param name="pen">Pen to draw PDF shapes.</param>
        public PdfPaintStyle(Pen pen, ToggleState colorSpace)
        {
            SetPen(pen, colorSpace);
        }

        /// <summary>
        /// Constructs this objec with the specified Brush, and ColorSpace
        /// parameters.
        /// </summary>
        /// <param name="brush">Brush to fill inside the PDF shapes.</param>
        public PdfPaintStyle(SolidBrush brush, ToggleState colorSpace)
        {
            SetBrush(brush, colorSpace);
        }
        #endregion

        #region Private Methods

        /// <summary>
        /// Sets the Pen to draw PDF shapes with specified color space.
        /// </summary>
        /// <param name="pen">Pen to draw PDF shape.</param>
        /// <param name="colorSpace">Represents color space.</param>
        private void SetPen(Pen pen, ToggleState colorSpace)
        {
            string dashPattern; int i; float miter, temp;

            // If pen is not null
            if (pen != null)
            {
                strokeColor = PdfConverter.ColorToPdfOperator(pen.Color, colorSpace);

                if (colorSpace == ToggleState.Gray)
                    strokeColor += " G";
                else
                    strokeColor += " RG";

                lineWidthOperator = ' ' + pen.Width.ToString("f2", PdfConstants.InvariantCulture) + " w";

                // Dash pattern is converted into dash array
                this.dashArray = " ";

                switch (pen.DashStyle)
                {
                    case DashStyle.Solid:
                        this.dashArray += "[] ";
                        break;

                    case DashStyle.Dash:
                        this.dashArray += "[10] ";
                        break;

                    case DashStyle.Dot:
                        this.dashArray += "[1] ";
                        break;

                    case DashStyle.DashDot:
                        this.dashArray += "[10 4] ";
                        break;

                    case DashStyle.DashDotDot:
                        this.dashArray += "[10 4 1 4] ";
                        break;

                    case DashStyle.Custom:
                        dashPattern = " ";
                        for (i = 0; i < pen.DashPattern.Length; i++)
                        {
                            temp = pen.DashPattern[i] * pen.Width;

                            dashPattern += temp.ToString("f2", PdfConstants.InvariantCulture) + ' ';
                        }
                        this.dashArray = this.dashArray + "[" + dashPattern + "] ";
                        break;
                }

                if (this.dashArray != "")
                    this.dashArray += "0 d";

                if (pen.EndCap == System.Drawing.Drawing2D.LineCap.Flat)
                    lineCapOperator = " " + "0" + " J";
                else if (pen.EndCap == System.Drawing.Drawing2D.LineCap.Square)
                    lineCapOperator = " " + "2" + " J";
                else if (pen.EndCap == System.Drawing.Drawing2D.LineCap.Round)
                    lineCapOperator = " " + "1" + " J";
                else
                    lineCapOperator = " " + "";

                miterLimitOperator = " ";

                if ((pen.LineJoin == System.Drawing.Drawing2D.LineJoin.Miter) || (pen.LineJoin == System.Drawing.Drawing2D.LineJoin.MiterClipped))
                {
                    lineJoinOperator = " " + "0" + " j";

                    miter = pen.MiterLimit;
                    miterLimitOperator = miter.ToString("f1", PdfConstants.InvariantCulture);
                }
                else if (pen.LineJoin == System.Drawing.Drawing2D.LineJoin.Bevel)
                    lineJoinOperator = " " + "2" + " j";
                else if (pen.LineJoin == System.Drawing.Drawing2D.LineJoin.Round)
                    lineJoinOperator = " " + "1" + " j";
                else
                    lineJoinOperator = " " + "";

                if (miterLimitOperator.Trim() != "")
                    miterLimitOperator += " M";
            }
        }

        /// <summary>
        /// Sets the Brush color to fill PDF shapes with specified color space.
        /// </summary>
        /// <param name="brush">The Brush that is used as color to fill inside the shape.</param>
        /// <param name="colorSpace">Represents color space.</param>
        private void SetBrush(SolidBrush brush, ToggleState colorSpace)
        {
            // If brush is not null, convert its color to the fill color operator
            if (brush != null)
            {
                fillColor = ' ' + PdfConverter.ColorToPdfOperator(brush.Color, colorSpace);

                if (colorSpace == ToggleState.Gray)
                    fillColor += " g";
                else
                    fillColor += " rg";
            }
        }
        #endregion
    }
}
