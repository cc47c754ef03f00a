// Part of the Excel stand-in (see Application.cs): the Xl* enumerations that the program names,
// with Excel's values.
namespace Microsoft.Office.Interop.Excel
{
    public enum XlDirection
    {
        xlUp = -4162,
        xlDown = -4121,
        xlToLeft = -4159,
        xlToRight = -4161,
    }

    public enum XlSearchDirection
    {
        xlNext = 1,
        xlPrevious = 2,
    }

    public enum XlReferenceStyle
    {
        xlA1 = 1,
    }

    public enum XlHAlign
    {
        xlHAlignCenter = -4108,
    }

    public enum XlLineStyle
    {
        xlContinuous = 1,
    }
}
