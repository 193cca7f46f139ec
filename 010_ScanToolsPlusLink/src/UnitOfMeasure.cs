/*
 * Measurement units with explicit values; uomEnglish, zero, is the default.
 */
namespace ScanToolsPlusLink
{
    public enum UnitOfMeasure
    {
        uomEnglish = 0,
        uomHimetric = 2,
        uomMetric = 1
    }
}
