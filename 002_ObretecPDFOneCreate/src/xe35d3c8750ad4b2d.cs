/*
 * Three sealed classes hold only int and short fields, with no constructors or checks, so every
 * field starts at zero and code in the same assembly reads and writes them directly.
 */
namespace Obretec.PDFOneCreate {
    internal sealed class PageLayoutData {
        internal int Width;
        internal short Version;
        internal int Offset;
        internal short Depth;
        internal short Columns;
        internal int Length;
        internal int Checksum;
        internal short Level;
    }
    /// <summary>
    /// Nothing checks these values, so negative or out-of-range numbers are kept as given.
    /// </summary>
    internal sealed class TextRunInfo {
        internal int Left;
        internal int Top;
        internal short Weight;
        internal short Style;
        internal short Alignment;
        internal short Spacing;
        internal int Count;
    }
    internal sealed class StreamDescriptor {
        internal int Sequence;
        internal int Total;
        internal short Code;
        internal short Mode;
    }
}
