// Stand-in for TX Text Control, a commercial word-processing control that cannot be had here:
// the enumerations that the program names. Only the members it uses are named; the ones it sets
// by number only (CType(n, ...)) have no named members, and the stand-in gives no meaning to
// those numbers.
namespace TXTextControl
{
    public enum StreamType { WordprocessingML, AdobePDF, MSWord, RichTextFormat }
    public enum EditMode { ReadOnly }
    public enum ViewMode { PageView }
    public enum HorizontalAlignment { Left, Center, Right, Justify }
    public enum VerticalAlignment { Top, Center, Bottom }
    public enum HeaderFooterType { Header, Footer }
    public enum ImageSaveMode { Original }
    public enum ImageInsertionMode { }
    public enum NumberFormat { }
    public enum ApplicationFieldFormat { }
}
