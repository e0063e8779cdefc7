using System;
using System.Resources;
using System.Windows.Forms;
using System.IO;
using System.Drawing;
using System.Text;
using DevelopDotNet.Compression;

namespace Obretec.PDFOneCreate
{
	/// <summary>
	/// Constructs a new Page object.
	/// </summary>	
	public abstract partial class CstPDFPage : PDFNode
	{
        /// <summary>
        /// Draws the specified image. Image is scaled if its too big to fit in the available space.       
        /// </summary>
        /// <param name="image"> full file name (with file extension. (eg : "c:\mylogo.jpg"). Only JPEG, PNG, and BMP images are allowed. </param>        
        ///<param name="rectF">The rectangle defining the position on the page, and dimensions of the image.</param>
        ///<param name="center">Pass true to center the image within the defined rectangle.</param>        
        public void DrawImage(string image,RectangleF rectF,bool center)
        {            
            RectangleF rec = ToPageRectangle(rectF);

            if (rec.Width != 0 && rec.Height != 0)
                WriteContent(image, rec, false, new RectangleF(), Obretec.PDFOneCreate.Rotation.Degrees90, Unit, 0, false, center, ContentStream.Stream);
        }

        /// <summary>
        /// Draws the specified image. Image is scaled if its too big to fit in the available space.       
        /// </summary>
        /// <param name="image"> The specified Image to draw. </param>
        ///<param name="rectF">The rectangle defining the position on the page, and dimensions of the image.</param>
        ///<param name="center">Pass true to center the image within the defined rectangle.</param>
        public void DrawImage(Bitmap image,RectangleF rectF,bool center)
        {            
            RectangleF rec = ToPageRectangle(rectF);

            if (rec.Width != 0 && rec.Height != 0)
                WriteBitmapContent(image, rec, false, new RectangleF(), Obretec.PDFOneCreate.Rotation.Degrees90, Unit, 0, false, center, ContentStream.Stream);
        }

        /// <summary>
        /// Draws the specified image. Image is scaled if its too big to fit in the available space.       
        /// </summary>
        /// <param name="image"> full file name (with file extension. (eg : "c:\mylogo.jpg"). Only JPEG, PNG, and BMP images are allowed. </param>        
        ///<param name="rectF">The rectangle defining the position on the page, and dimensions of the image.</param>        
        ///<param name="stretch">Pass true to stretch this image to the available space</param>
        ///<param name="center">Pass true to center the image within the defined rectangle.</param>        
        public void DrawImage(string image,RectangleF rectF,bool stretch,bool center)
        {            
            RectangleF rec = ToPageRectangle(rectF);            

            if (rec.Width != 0 && rec.Height != 0) 
                WriteContent(image, rec, false, new RectangleF(), Obretec.PDFOneCreate.Rotation.Degrees90, Unit, 0, stretch, center, ContentStream.Stream);
        }

         /// <summary>
        /// Draws the specified image. Image is scaled if its too big to fit in the available space.       
        /// </summary>
        /// <param name="image"> The specified Image to draw. </param>
        ///<param name="rectF">The rectangle defining the position on the page, and dimensions of the image.</param>        
        ///<param name="stretch">Pass true to stretch this image to the available space</param>
        ///<param name="center">Pass true to center the image within the defined rectangle.</param>        
        public void DrawImage(Bitmap image,RectangleF rectF,bool stretch,bool center)
        {            
            RectangleF rec = ToPageRectangle(rectF);

            if (rec.Width != 0 && rec.Height != 0)
                WriteBitmapContent(image, rec, false, new RectangleF(), Obretec.PDFOneCreate.Rotation.Degrees90, Unit, 0, stretch, center, ContentStream.Stream);
        }

        /// <summary>
        /// Draws the specified image. 
        /// Image is drawn in either its actual size or scaled, if its too big to fit in the available space of the page      
        /// </summary>
        /// <param name="image">full file name (with file extension. (eg : "c:\mylogo.jpg"). Only JPEG, PNG, and BMP images are allowed.</param>        
        /// <param name="x">The X axis position measurement.</param>
        /// <param name="y">The Y axis position measurement.</param>
        public void DrawImage(string image,float x,float y)
        {
            try 
            {
                if(!File.Exists(image))
                    throw new PDFException(PdfConstants.ResourceStore.GetString("rsImageFileNotFound") + PdfConstants.ResourceStore.GetString("rsInPath") + image + PdfConstants.ResourceStore.GetString("rsPeriod"));

                Bitmap objImage = new Bitmap(image);
                RectangleF imageBounds = PdfConverter.ImageBoundsInPoints(objImage);
                objImage.Dispose();
                RectangleF aRect = new RectangleF(x, y, PdfConverter.ConvertFromPoints(Unit, imageBounds.Width), PdfConverter.ConvertFromPoints(Unit, imageBounds.Height));
                                                    
                // Adjust image to fit in page                                                    
                RectangleF rec = ToPageRectangle(aRect);
                
                if(rec.Width != 0 && rec.Height != 0)
                {
                    WriteContent(image, rec, false, new RectangleF(), Obretec.PDFOneCreate.Rotation.Degrees90, Unit, 0, true, false, ContentStream.Stream);
                }                                            
            }            
            catch(Exception ex)
            {
                throw new PDFException(ex.Message);
            }
        }

        /// <summary>
        /// Draws the specified image.         
        /// Image is drawn in either its actual size or scaled, if its too big to fit in the available space of the page
        /// </summary>
        /// <param name="image">The specified Image to draw.</param>        
        /// <param name="x">The X axis position measurement.</param>
        /// <param name="y">The Y axis position measurement.</param>
        public void DrawImage(Bitmap image,float x,float y)
        {            
            try
            {
                Bitmap objImage = image;
                RectangleF imageBounds = PdfConverter.ImageBoundsInPoints(objImage);
                RectangleF aRect = new RectangleF(x, y, PdfConverter.ConvertFromPoints(Unit, imageBounds.Width), PdfConverter.ConvertFromPoints(Unit, imageBounds.Height));
                
                // Adjust image to fit in page    
                RectangleF rec = ToPageRectangle(aRect);
                
                if(rec.Width != 0 && rec.Height != 0)
                {
                    WriteBitmapContent(image, rec, false, new RectangleF(), Obretec.PDFOneCreate.Rotation.Degrees90, Unit, 0, true, false, ContentStream.Stream);
                }                               
            }
            catch (Exception ex)
            {
                throw new PDFException(ex.Message);
            }
        }
        
        /// <summary>
        /// Draws the specified image.         
        /// </summary>
        /// <param name="image">full file name (with file extension. (eg : "c:\mylogo.jpg"). Only JPEG, PNG, and BMP images are allowed.</param>
        ///<param name="rect">The rectangle defining the position on the page, and dimensions of the image.</param>            
        public void DrawImage(string image,Rectangle rect)
        {            
            RectangleF Conv_R0_1 = ToPageRectangle(rect);
            
            if (Conv_R0_1.Width != 0 && Conv_R0_1.Height != 0)
                WriteContent(image, Conv_R0_1, false, new RectangleF(), Obretec.PDFOneCreate.Rotation.Degrees90, Unit, 0, true, false, ContentStream.Stream);
        }
                
        /// <summary>
        /// Draws the specified image.         
        /// </summary>
        /// <param name="image">The specified image to draw.</param>
        ///<param name="rect">The rectangle defining the position on the page, and dimensions of the image.</param>            
        public void DrawImage(Bitmap image,Rectangle rect)
        {
            RectangleF Conv_R0_1 = ToPageRectangle(rect);

            if (Conv_R0_1.Width != 0 && Conv_R0_1.Height != 0)
                WriteBitmapContent(image, Conv_R0_1, false, new RectangleF(), Obretec.PDFOneCreate.Rotation.Degrees90, Unit, 0, true, false, ContentStream.Stream);
        }
                                
        /// <summary>
        /// Draws the specified image.         
        /// </summary>
        /// <param name="image">full file name (with file extension. (eg : "c:\mylogo.jpg"). Only JPEG, PNG, and BMP images are allowed.</param>
        ///<param name="rectF">The rectangle defining the position on the page, and dimensions of the image.</param>                   
        public void DrawImage(string image,RectangleF rectF)
        {            
            RectangleF aRect = ToPageRectangle(rectF);

            if (aRect.Width != 0 && aRect.Height != 0)
                WriteContent(image, aRect, false, new RectangleF(), Obretec.PDFOneCreate.Rotation.Degrees90, Unit, 0, true, false, ContentStream.Stream);
        }
        
        /// <summary>
        /// Draws the specified image.        
        /// </summary>
        /// <param name="image">The image to draw.</param>
        ///<param name="rectF">The rectangle defining the position on the page, and dimensions of the image.</param>            
        public void DrawImage(Bitmap image, RectangleF rectF)
        {
            RectangleF aRect = ToPageRectangle(rectF);
            
            if (aRect.Width != 0 && aRect.Height != 0)
                WriteBitmapContent(image, aRect, false, new RectangleF(), Obretec.PDFOneCreate.Rotation.Degrees90, Unit, 0, true, false, ContentStream.Stream);
        }
                
        /// <summary>
        /// Draws the specified image.         
        /// </summary>
        /// <param name="image">full file name (with file extension. (eg : "c:\mylogo.jpg"). Only JPEG, PNG, and BMP images are allowed.</param>
        ///<param name="rect">The rectangle defining the position on the page, and dimensions of the image.</param>
        ///<param name="measurementUnit">Measurement unit of rectangle.</param>
        public void DrawImage(string image,Rectangle rect, PDFMeasurementUnit measurementUnit)
        {            
            RectangleF Conv_R0_1 = ToPageRectangleInUnit(rect, measurementUnit);
            
            if (Conv_R0_1.Width != 0 && Conv_R0_1.Height != 0)
                WriteContent(image, Conv_R0_1, false, new RectangleF(), Obretec.PDFOneCreate.Rotation.Degrees90, measurementUnit, 0, true, false, ContentStream.Stream);
        }

        /// <summary>
        /// Draws the specified image.        
        /// </summary>
        /// <param name="image">The specified image to draw.</param>
        ///<param name="rect">The rectangle defining the position on the page, and dimensions of the image.</param>
        ///<param name="measurementUnit">Measurement unit of rectangle.</param>
        public void DrawImage(Bitmap image, Rectangle rect, PDFMeasurementUnit measurementUnit)
        {            
            RectangleF Conv_R0_1 = ToPageRectangleInUnit(rect, measurementUnit);
            
            if (Conv_R0_1.Width != 0 && Conv_R0_1.Height != 0)
                WriteBitmapContent(image, Conv_R0_1, false, new RectangleF(), Obretec.PDFOneCreate.Rotation.Degrees90, measurementUnit, 0, true, false, ContentStream.Stream);
        }
        
        /// <summary>
        /// Draws a line from the point (startx, starty) to the point(endx,endy) using the specified Pen. 
        /// </summary>
        /// <param name="pen"> A specified Pen.</param>
        /// <param name="startx">X-Coordinate of start point.</param>
        /// <param name="starty">Y-Coordinate of start point.</param>
        /// <param name="endx">X-Coordinate of end point.</param>
        /// <param name="endy">Y-Coordinate of end point.</param>         
        public void DrawLine(Pen pen ,float startx, float starty, float endx, float endy)
        {                        
            WriteLineSegment(startx, starty, endx, endy, pen, Unit);                                                        
        }

        /// <summary>
        /// Draws a line from the point (startX, startY) to the point(endX,endY).
        /// </summary>        
        /// <param name="startX">X-Coordinate of start point.</param>
        /// <param name="startY">Y-Coordinate of start point.</param>
        /// <param name="endX">X-Coordinate of end point.</param>
        /// <param name="endY">Y-Coordinate of end point.</param>         
        public void DrawLine(float startX, float startY, float endX, float endY)
        {
            WriteLineSegment(startX, startY, endX, endY, StrokePen, Unit);                            
        }

        /// <summary>
        /// Draws a line from the point startPt to the point endPt.
        /// </summary>        
        /// <param name="startP">The PointF representing start point.</param>
        /// <param name="endP">The PointF representing end point.</param>
        public void DrawLine(PointF startP, PointF endP)
        {                                    
            WriteLineSegment(startP.X, startP.Y, endP.X, endP.Y, StrokePen, Unit);
        }

        /// <summary>
        /// Draws a line from the point startPt to the point endPt using the specified Pen.
        /// </summary>
        /// <param name="startP">The PointF representing start point.</param>
        /// <param name="endP">The PointF representing end point.</param>
        /// <param name="pen">Specified pen to draw lines.</param>
        public void DrawLine(Pen pen, PointF startP, PointF endP)
        {
            WriteLineSegment(startP.X, startP.Y, endP.X, endP.Y, pen, Unit);
        }


        internal void WriteLineSegment(float startx, float starty, float endx, float endy, Pen pen, PDFMeasurementUnit measurementUnit)
        {
            string sData = "";
            try
            {
                WriteOperatorSetup();

                // Nothing is drawn when the start point lies outside the printable area.
                if (IsClipped)
                {
                    if (PdfConverter.ConvertToPoints(measurementUnit, startx) + MarginLeft > PageWidth - RightMargin)
                        { WriteOperatorPrefix(); return; }
                    if (PdfConverter.ConvertToPoints(measurementUnit, starty) + BorderTop + BorderLeft > PageHeight - BottomMargin)
                        { WriteOperatorPrefix(); return; }
                }

                // Convert the start point to page coordinates.
                startx = PdfConverter.ConvertToPoints(measurementUnit, startx);
                starty = PdfConverter.ConvertYFromUnits(measurementUnit, starty, PageHeight);

                if (IsClipped)
                {
                    startx += MarginLeft;
                    starty -= BorderTop + BorderLeft;
                    endx += MarginLeft / PdfConverter.GetPointsPerUnit(measurementUnit);
                    endy += (BorderTop + BorderLeft) / PdfConverter.GetPointsPerUnit(measurementUnit);

                    WriteTransform();
                }

                // Set color and Path line width.
                BuildDrawCommand(false, true, FillBrush, pen, Style);

                sData = string.Concat(" ", (startx + OffsetX).ToString("", PdfConstants.InvariantCulture), " ", (starty + OffsetY).ToString("", PdfConstants.InvariantCulture), " m");
                ContentStream.Stream.Write(PdfConverter.StringToBytes(sData), 0, sData.Length);

                MoveTo(endx, endy, measurementUnit);

                sData = string.Concat(" ", constGsStroke);
                ContentStream.Stream.Write(PdfConverter.StringToBytes(sData), 0, sData.Length);

                WriteOperatorPrefix();
            }
            catch (Exception ex)
            {
                throw new PDFException(ex.Message);
            }
        }

        /// <summary>
        /// Draws a rectangle using specified Pen and also specifies whether to stroke and fill. The rectangle is defined by 
        /// its upper-left corner start at location (x, y), and has a specific Width and Height (in corresponding Measurement unit).
        /// </summary>
        /// <param name="pen">The specified Pen to draw lines.</param>
        /// <param name="x">The x-coordinate of the upper-left corner of the rectangle.</param>
        /// <param name="y">The y-coordinate of the upper-left corner of the rectangle.</param>
        /// <param name="width">The width of the rectangle.</param>
        /// <param name="height">The height of the rectangle.</param>
        /// <param name="isFill">Specifies whether to fill the rectangle.</param>
        /// <param name="isStroke">Specifies whether to stroke the rectangle.</param>        
        public void DrawRectangle(Pen pen ,float x,float y,float width, float height, bool isFill, bool isStroke)
        {            
            WriteRectangle(x, y, width, height, isFill, isStroke, FillBrush,pen, Unit);
        }

        /// <summary>
        /// Draws a rectangle using default Pen (without filling). The rectangle is defined by its upper-left corner start 
        /// at location (x, y), and has a specific width and height (in corresponding default measurement unit).
        /// </summary>
        /// <param name="x">The x-coordinate of the upper-left corner of the rectangle.</param>
        /// <param name="y">The y-coordinate of the upper-left corner of the rectangle.</param>
        /// <param name="width">The width of the rectangle.</param>
        /// <param name="height">The height of the rectangle.</param>                
        public void DrawRectangle(float x,float y,float width, float height)
        {           
            WriteRectangle(x, y, width, height, false, true, FillBrush,StrokePen, Unit);
        }
                
        /// <summary>
        /// Draws a rectangle using default Pen. The rectangle is defined by its upper-left corner start 
        /// at location (x, y), and has a specific width and height (in corresponding default measurement unit).
        /// </summary>
        /// <param name="x">The x-coordinate of the upper-left corner of the rectangle.</param>
        /// <param name="y">The y-coordinate of the upper-left corner of the rectangle.</param>
        /// <param name="width">The width of the rectangle.</param>
        /// <param name="height">The height of the rectangle.</param>
        /// <param name="isFill">Specifies whether to fill the rectangle.</param>
        /// <param name="isStroke">Specifies whether to stroke the rectangle.</param>         
        public void DrawRectangle(float x,float y,float width, float height, bool isFill, bool isStroke)
        {            
            WriteRectangle(x, y, width, height, isFill, isStroke, FillBrush,StrokePen, Unit);
        }
                
        /// <summary>
        /// Draws a rectangle using default Pen. The rectangle is defined by its upper-left corner start 
        /// at location (rect.X, rect.Y), and has a specific rect.Width and rect.Height (in corresponding default measurement unit).
        /// </summary>
        /// <param name="rect">specified RectangleF</param>
        /// <param name="isFill">Specifies whether to fill the rectangle.</param>
        /// <param name="isStroke">Specifies whether to stroke the rectangle.</param> 
        public void DrawRectangle(RectangleF rect, bool isFill, bool isStroke)
        {
            WriteRectangle(rect.X, rect.Y, rect.Width, rect.Height, isFill, isStroke, FillBrush,StrokePen, Unit);
        }
        
        /// <summary>
        /// Draws a rectangle using specified Pen. The rectangle is defined by its upper-left corner start 
        /// at location (rect.X, rect.Y), and has a specific rect.Width and rect.Height (in corresponding default measurement unit).
        ///	</summary>
        /// <param name="pen">The specified Pen to draw lines.</param> 
        /// <param name="rect">specified RectangleF</param>
        /// <param name="isFill">Specifies whether to fill the rectangle.</param>
        /// <param name="isStroke">Specifies whether to stroke the rectangle.</param> 
        public void DrawRectangle(Pen pen, RectangleF rect, bool isFill, bool isStroke)
        {            
            WriteRectangle(rect.X , rect.Y, rect.Width, rect.Height, isFill, isStroke, FillBrush, pen, Unit);
        }
    }
}
