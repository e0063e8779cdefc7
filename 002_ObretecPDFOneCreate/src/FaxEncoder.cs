/*
 * Turns a bitmap into a fax-style run-length bit stream written into a caller's MemoryStream.
 * EncodeOneDimensional codes each row as alternating white and black run lengths.
 * EncodeTwoDimensional codes each row against the row above through pass, vertical and horizontal
 * modes. Both build a text buffer of '0' and '1' characters from fixed tokens and the four
 * PdfConstants tables, then hand it to WriteCompleteBytes, which drains each full group of eight
 * characters as one byte and keeps the rest for the next call. A pixel counts as white when its
 * brightness is at least 0.5, or, for 1bpp indexed images in the two-dimensional coder, only when
 * it is pure white.
 */
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;

namespace Obretec.PDFOneCreate
{
    /// <summary>
    /// Holds no state between calls, so each encode starts with an empty bit buffer.
    /// </summary>
    internal class FaxEncoder
    {
        /// <summary>
        /// Private so the class is only used through its static methods.
        /// </summary>
        private FaxEncoder() { }

        /// <summary>
        /// Every row starts with a white run, so a row opening in black first emits the zero-length
        /// white code PrimaryTokenTable[0]. Bytes are appended at the stream's current position and
        /// the stream is left open.
        /// </summary>
        public static void EncodeOneDimensional(Bitmap _bitmap, MemoryStream _outputStream)
        {
            // Pending bits as '0'/'1' characters; each WriteCompleteBytes call leaves fewer than
            // eight in it.
            string _outputString = "";
            int _whiteRun = 0;
            int _blackRun = 0;

            for (int _row = 0; _row < _bitmap.Height; _row++)
            {
                int _col = 0;
                while (_col < _bitmap.Width)
                {
                    // Counts the white run; the black test below uses the same 0.5 threshold, so
                    // every pixel falls into exactly one run.
                    while (_col < _bitmap.Width && _bitmap.GetPixel(_col, _row).GetBrightness() >= 0.5f)
                    {
                        _whiteRun++;
                        _col++;
                    }

                    // Runs of 2560 or more get one fixed token per 2560 pixels before the usual
                    // makeup and terminating pair; a run of 2600 leaves 40.
                    while (_whiteRun >= 2560)
                    {
                        _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 140726736));
                        _whiteRun -= 2560;
                    }
                    if (_whiteRun > 63)
                    {
                        // Makeup part covers whole multiples of 64. For a white run of 200, 200/64
                        // floors to 3, so TertiaryTokenTable[2] is appended and 200-192 = 8
                        // remains for PrimaryTokenTable[8]. After the 2560 loop the run is at most
                        // 2559, so the index never exceeds 38.
                        int _makeUp = (int)Math.Floor(_whiteRun / 64d);
                        _outputString += PdfConstants.TertiaryTokenTable[_makeUp - 1];
                        _whiteRun -= 64 * _makeUp;
                    }
                    // The terminating code for the remainder 0..63 is always emitted, even for a
                    // zero run, so each colour switch is marked.
                    _outputString += PdfConstants.PrimaryTokenTable[_whiteRun];
                    WriteCompleteBytes(ref _outputString, _outputStream);
                    _whiteRun = 0;

                    // The row ended on white, so no black run follows and the next row starts
                    // again with white.
                    if (_col >= _bitmap.Width)
                    {
                        _blackRun = 0;
                        break;
                    }

                    while (_col < _bitmap.Width && _bitmap.GetPixel(_col, _row).GetBrightness() < 0.5f)
                    {
                        _blackRun++;
                        _col++;
                    }

                    // Black runs follow the white path but use QuaternaryTokenTable for multiples
                    // of 64 and SecondaryTokenTable for 0..63.
                    while (_blackRun >= 2560)
                    {
                        _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 454488555));
                        _blackRun -= 2560;
                    }
                    if (_blackRun > 63)
                    {
                        int _makeUp = (int)Math.Floor(_blackRun / 64d);
                        _outputString += PdfConstants.QuaternaryTokenTable[_makeUp - 1];
                        _blackRun -= 64 * _makeUp;
                    }
                    _outputString += PdfConstants.SecondaryTokenTable[_blackRun];
                    WriteCompleteBytes(ref _outputString, _outputStream);
                    _blackRun = 0;
                }
            }

            // After the last row, a fixed token is repeated until the bit count is a multiple of
            // eight, then a closing token is added; only complete bytes reach the stream.
            while (_outputString.Length % 8 != 0)
            {
                _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 128504728));
            }
            _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1199078375));
            WriteCompleteBytes(ref _outputString, _outputStream);
        }

        /// <summary>
        /// Rows are described by changing elements: the 1-based position n+1 of each pixel n whose
        /// colour differs from the one before it, with white assumed before the first pixel and
        /// Width+1 marking the row end. The first row is coded against an all-white reference row.
        /// Width must be at least one, because pixels[0] is read unconditionally.
        /// </summary>
        public static void EncodeTwoDimensional(Bitmap _bitmap, MemoryStream _outputStream)
        {
            string _outputString = "";
            // In these changing-element lists, -100 marks unused slots and stops searches. Index 0
            // holds a row-start marker (-10 white, -20 black); it is negative, so searches against
            // a0 >= 0 always step past it. Width+5 slots hold up to Width changes, the marker, the
            // Width+1 terminator and spare -100 slots, so reads at ndx+1 stay in range.
            int[] current = new int[_bitmap.Width + 5];
            int[] previous = new int[_bitmap.Width + 5];

            for (int k = 0; k < current.Length; k++)
            {
                previous[k] = -100;
                current[k] = -100;
            }
            // The reference row for the first line is all white: no changes, only the Width+1
            // terminator.
            previous[0] = -10;
            previous[1] = _bitmap.Width + 1;

            for (int _a0Row = 0; _a0Row < _bitmap.Height; _a0Row++)
            {
                byte[] pixels = new byte[_bitmap.Width];

                // For 1bpp indexed images a pixel is white only when it is exactly RGB
                // 255,255,255; other formats use the brightness threshold.
                if (_bitmap.PixelFormat == PixelFormat.Format1bppIndexed)
                {
                    for (int k = 0; k < _bitmap.Width; k++)
                    {
                        Color col = _bitmap.GetPixel(k, _a0Row);
                        if (col.R == 255 && col.G == 255 && col.B == 255)
                            pixels[k] = 255;
                        else
                            pixels[k] = 0;
                    }
                }
                else
                {
                    for (int k = 0; k < _bitmap.Width; k++)
                    {
                        if (_bitmap.GetPixel(k, _a0Row).GetBrightness() >= 0.5f)
                            pixels[k] = 255;
                        else
                            pixels[k] = 0;
                    }
                }

                if (pixels[0] == 255)
                    current[0] = -10;
                else if (pixels[0] == 0)
                    current[0] = -20;

                // Scanning starts from white, so the entry at index 1 is always a change to black.
                // Odd indices are therefore changes to black and even indices from 2 are changes
                // to white. Example, width 8, pixels WWBBBWWW: changes at n=2 and n=5 give current
                // = [-10, 3, 6, 9, -100, ...].
                byte color = 255;
                int m = 1;
                for (int n = 0; n < _bitmap.Width; n++)
                {
                    if (pixels[n] != color)
                    {
                        current[m] = n + 1;
                        m++;
                        color = pixels[n];
                    }
                }
                current[m] = _bitmap.Width + 1;

                int a0 = 0;
                // a0 starts at the imaginary position 0 and moves right to a1, a2 or b2 depending
                // on the mode, until it reaches the terminator Width+1.
                while (a0 != _bitmap.Width + 1)
                {
                    // Stops the row if a0 ever lands on the unused-slot marker.
                    if (a0 == -100)
                        break;

                    // a1 is the first changing element right of a0 and a2 is the next one. If the
                    // search hits -100 it steps back to the last real entry, the terminator, and
                    // a2 may then be -100.
                    int ndx = 0;
                    while (current[ndx] <= a0 && current[ndx] != -100)
                        ndx++;
                    if (current[ndx] == -100)
                        ndx--;

                    int a1 = current[ndx];
                    int a2 = current[ndx + 1];

                    // Gets the colour at a0; pixels is 0-based while positions are 1-based, and
                    // the imaginary start counts as white. b1 must be a change to the opposite
                    // colour. The search therefore starts at odd index 1 (changes to black) when
                    // a0 is white and at index 0, the even indices, when a0 is black, stepping by
                    // two to keep that parity.
                    byte a0Color = a0 != 0 ? pixels[a0 - 1] : (byte)255;
                    ndx = a0Color == 255 ? 1 : 0;

                    while (previous[ndx] <= a0 && previous[ndx] != -100)
                        ndx += 2;
                    if (previous[ndx] == -100)
                        ndx--;

                    // b2 is the change that follows b1 on the reference row.
                    int b1 = previous[ndx];
                    int b2 = previous[ndx + 1];

                    // The reference row's b1..b2 span ends before a1, so a0 jumps to b2 without
                    // closing the current run.
                    if (b2 < a1 && b2 != -100)
                    {
                        // pass mode
                        _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 733908169));
                        a0 = b2;
                        continue;
                    }

                    // a1 lies within three positions of b1, and a1-b1 picks one of seven fixed
                    // tokens; a1=5 with b1=6 gives case -1. a0 then moves to a1.
                    if (Math.Abs(a1 - b1) < 4)
                    {
                        // vertical mode
                        switch (a1 - b1)
                        {
                            case -3:
                                _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1560861984));
                                break;
                            case -2:
                                _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 27561737));
                                break;
                            case -1:
                                _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 669529665));
                                break;
                            case 0:
                                _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1355557279));
                                break;
                            case 1:
                                _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1473713037));
                                break;
                            case 2:
                                _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1060477460));
                                break;
                            case 3:
                                _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 733524945));
                                break;
                        }
                        a0 = a1;
                        WriteCompleteBytes(ref _outputString, _outputStream);
                        continue;
                    }

                    // horizontal mode
                    if (a2 == -100)
                        a2 = a1;

                    // Horizontal mode codes two runs explicitly: a0..a1 in a0's colour, then
                    // a1..a2 in the other colour. Primary and Tertiary serve white runs and
                    // Secondary and Quaternary black runs, as in the one-dimensional coder.
                    int firstRun = a1 - a0;
                    int secondRun = a2 - a1;
                    _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 730063893));

                    // The row opens with a black pixel (a1 = 1), so a zero white run is coded,
                    // then the black run.
                    if (a0 == 0 && a1 == 1)
                    {
                        _outputString += PdfConstants.PrimaryTokenTable[0];

                        while (secondRun >= 2560)
                        {
                            _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 249379383));
                            secondRun -= 2560;
                        }
                        if (secondRun > 63)
                        {
                            _outputString += PdfConstants.QuaternaryTokenTable[(int)Math.Floor(secondRun / 64d) - 1];
                            secondRun -= 64 * (int)Math.Floor(secondRun / 64d);
                        }
                        _outputString += PdfConstants.SecondaryTokenTable[secondRun];
                    }
                    else if (a0 == 0)
                    {
                        while (firstRun >= 2560)
                        {
                            _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1593798880));
                            firstRun -= 2560;
                        }
                        // At row start a0 is the imaginary position 0 but pixels begin at position
                        // 1, so the white run is a1-1. With a1=4, pixels 0..2 are white, a run of
                        // 3.
                        int whiteRun = firstRun - 1;
                        if (whiteRun > 63)
                        {
                            _outputString += PdfConstants.TertiaryTokenTable[(int)Math.Floor(whiteRun / 64d) - 1];
                            whiteRun -= (int)(64d * Math.Floor(whiteRun / 64d));
                        }
                        _outputString += PdfConstants.PrimaryTokenTable[Math.Abs(whiteRun)];

                        while (secondRun >= 2560)
                        {
                            _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1802263031));
                            secondRun -= 2560;
                        }
                        if (secondRun > 63)
                        {
                            _outputString += PdfConstants.QuaternaryTokenTable[(int)Math.Floor(secondRun / 64d) - 1];
                            secondRun -= (int)(64d * Math.Floor(secondRun / 64d));
                        }
                        _outputString += PdfConstants.SecondaryTokenTable[secondRun];
                    }
                    else if (pixels[a0 - 1] == 0)
                    {
                        while (firstRun >= 2560)
                        {
                            _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1140196275));
                            firstRun -= 2560;
                        }
                        if (firstRun > 63)
                        {
                            _outputString += PdfConstants.QuaternaryTokenTable[(int)Math.Floor(firstRun / 64d) - 1];
                            firstRun -= 64 * (int)Math.Floor(firstRun / 64d);
                        }
                        _outputString += PdfConstants.SecondaryTokenTable[Math.Abs(firstRun)];

                        while (secondRun >= 2560)
                        {
                            _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1667514097));
                            secondRun -= 2560;
                        }
                        if (secondRun > 63)
                        {
                            _outputString += PdfConstants.TertiaryTokenTable[(int)Math.Floor(secondRun / 64d) - 1];
                            secondRun -= (int)(64d * Math.Floor(secondRun / 64d));
                        }
                        _outputString += PdfConstants.PrimaryTokenTable[secondRun];
                    }
                    else
                    {
                        // a0 sits on a white pixel, so the white run comes first, then the black
                        // run.
                        while (firstRun >= 2560)
                        {
                            _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 350707756));
                            firstRun -= 2560;
                        }
                        if (firstRun > 63)
                        {
                            _outputString += PdfConstants.TertiaryTokenTable[(int)Math.Floor(firstRun / 64d) - 1];
                            firstRun -= 64 * (int)Math.Floor(firstRun / 64d);
                        }
                        _outputString += PdfConstants.PrimaryTokenTable[Math.Abs(firstRun)];

                        while (secondRun >= 2560)
                        {
                            _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1017346751));
                            secondRun -= 2560;
                        }
                        if (secondRun > 63)
                        {
                            _outputString += PdfConstants.QuaternaryTokenTable[(int)Math.Floor(secondRun / 64d) - 1];
                            secondRun -= (int)(64d * Math.Floor(secondRun / 64d));
                        }
                        _outputString += PdfConstants.SecondaryTokenTable[secondRun];
                        // Only this branch flushes here; bits from the other branches stay in the
                        // buffer until the next flush, and their order is preserved either way.
                        WriteCompleteBytes(ref _outputString, _outputStream);
                    }

                    // Both runs are consumed, so coding resumes at a2.
                    a0 = a2;
                }

                // The finished row becomes the reference row. current is reset to -100 so that
                // stale entries from a longer row cannot be found by the searches.
                for (int k = 0; k < current.Length; k++)
                {
                    previous[k] = current[k];
                    current[k] = -100;
                }
            }

            // The closing token comes first, then padding to a byte boundary with another fixed
            // token, then a final flush. This is the reverse of the order the one-dimensional
            // encoder uses.
            _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 2089794725));
            while (_outputString.Length % 8 != 0)
            {
                _outputString += string.Intern(StringDecoder.StringDecryptor.Decrypt("", 1347153190));
            }
            WriteCompleteBytes(ref _outputString, _outputStream);
        }

        /// <summary>
        /// Parses each leading group of eight characters as a base-2 byte and writes it, keeping
        /// the remainder: "10110000" becomes 176, and 11 pending characters write one byte and keep
        /// three. Any character other than '0' or '1' makes Convert.ToByte throw a FormatException.
        /// </summary>
        private static void WriteCompleteBytes(ref string _outputString, MemoryStream _outputStream)
        {
            while (_outputString.Length >= 8)
            {
                string _byteString = _outputString.Substring(0, 8);
                _outputStream.WriteByte(Convert.ToByte(_byteString, 2));
                _outputString = _outputString.Substring(8);
            }
        }
    }
}
