/*
 * Declares an int-backed enum whose two named modes have values 1 and 2.
 */
namespace Microsoft.Office.Interop.Excel
{
    public enum XlPythonMarshalMode : int
    {
        xlPythonObject = 0x1,
        xlExcelValue = 0x2,
    }
}
