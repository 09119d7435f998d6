/*
 * Seven enums of named integer settings, used as typed parameter and property values in the report
 * API: anchoring, export file format, back and border style, check boxes, breaks, column layout,
 * field alignment and group sorting.
 */
namespace VSReport8Lib
{
    public enum AnchorSettings
    {
        vsrATop = 0,

        vsrABottom = 1,

        vsrATopAndBottom = 2
    }
    public enum FileFormatSettings
    {
        vsrVSPrinter = 0,

        vsrHTML = 1,

        vsrHTMLPaged = 2,

        vsrHTMLDrillDown = 3,

        vsrPDF = 4,

        vsrText = 5,

        vsrPDFUncompressed = 6,

        vsrRTF = 7
    }

    public enum BackStyleSettings
    {
        vsrTransparent = 0,

        vsrOpaque = 1
    }


    public enum BorderStyleSettings
    {
        vsrBSTransparent = 0,

        vsrBSSolid = 1,

        vsrBSDash = 2,

        vsrBSDot = 3,

        vsrBSDashDot = 4,

        vsrBSDashDotDot = 5
    }

    public enum CheckBoxSettings
    {
        vsrNoCheckBox = 0,

        vsrCheckBox = 1,

        vsrCrossBox = 2,

        vsrRadioButton = 3
    }
    public enum BreakSettings
    {
        vsrNone = 0,

        vsrBefore = 1,

        vsrAfter = 2,

        vsrBeforeAndAfter = 3,

        /// <summary>
        /// 256 stands apart from the 0 to 3 run above it; code that treats these values as a
        /// contiguous range would leave it out.
        /// </summary>
        vsrForcePage = 256
    }

    public enum ColumnLayoutSettings
    {
        vsrCLDown = 0,

        vsrCLAcross = 1
    }

    public enum FieldAlignSettings
    {
        /// <summary>
        /// -1 sits outside the 0 to 11 grid below.
        /// </summary>
        vsrGeneral = -1,

        /// <summary>
        /// The values 0 to 8 follow row * 3 + column, with rows in the order top, bottom, middle
        /// and columns left, center, right. For example, vsrRightMiddle is 2 * 3 + 2 = 8, and the
        /// justified rows continue at 9 to 11.
        /// </summary>
        vsrLeftTop = 0,

        vsrCenterTop = 1,

        vsrRightTop = 2,

        vsrLeftBottom = 3,

        vsrCenterBottom = 4,

        vsrRightBottom = 5,

        vsrLeftMiddle = 6,

        vsrCenterMiddle = 7,

        vsrRightMiddle = 8,

        vsrJustTop = 9,

        vsrJustBottom = 10,

        vsrJustMiddle = 11
    }
    public enum GroupSortSettings
    {
        vsrNoSort = 0,

        vsrAscending = 1,

        vsrDescending = 2
    }
}
