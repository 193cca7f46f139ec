/*
 * Read-cell spacing modes whose explicit values, not declaration order, reach the native side.
 */
namespace ScanToolsPlusLink
{
    public enum ReadCellSpacing
    {
        FiveToInch200 = 1,
        LineRead200 = 5,
        LineRead300 = 8,
        Offset200 = 6,
        SixToInch166 = 0,
        SixToInch166With48Cell = 9
    }
}
