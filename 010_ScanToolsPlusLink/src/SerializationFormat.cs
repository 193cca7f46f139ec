/*
 * Output formats; Unformatted is zero and therefore the default value.
 */
namespace ScanToolsPlusLink
{
    public enum SerializationFormat
    {
        Json = 1,
        Unformatted = 0,
        Xml = 2
    }
}
