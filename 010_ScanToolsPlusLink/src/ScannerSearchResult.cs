/*
 * Search outcomes valued 0, 1 and 5; other integers cast to unnamed values.
 */
namespace ScanToolsPlusLink
{
    public enum ScannerSearchResult
    {
        ScannerConfigured = 0,
        ScannerNotFound = 5,
        ScannerSearchCanceled = 1
    }
}
