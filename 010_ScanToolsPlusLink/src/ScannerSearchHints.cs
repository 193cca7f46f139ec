/*
 * Search hints; DefaultSearchSettings is zero, so it is default(ScannerSearchHints).
 */
namespace ScanToolsPlusLink
{
    public enum ScannerSearchHints
    {
        DefaultSearchSettings = 0,
        HigherBaudRates = 1
    }
}
