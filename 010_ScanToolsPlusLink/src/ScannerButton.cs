/*
 * Scanner buttons carrying explicit values 0 through 4, not numbered in declaration order.
 */
namespace ScanToolsPlusLink
{
    public enum ScannerButton
    {
        AcceptButton = 2,
        IgnoreOrRestartButton = 1,
        ReadyButton = 0,
        RescanBookletButton = 3,
        RescanSheetButton = 4
    }
}
