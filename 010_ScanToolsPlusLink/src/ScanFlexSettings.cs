/*
 * Options where ScanFlexDisabled is zero and each nonzero member occupies a distinct bit.
 */
namespace ScanToolsPlusLink
{
    public enum ScanFlexSettings
    {
        FormIDHorizontalAdjustEndTimingMark = 0x10,
        FormIDHorizontalAdjustFirstTimingMark = 8,
        MinimumGrayboxes = 2,
        ScanFlexDisabled = 0,
        ScanFlexEnabled = 1,
        TimingMarkHeightWidthCheck = 4
    }
}
