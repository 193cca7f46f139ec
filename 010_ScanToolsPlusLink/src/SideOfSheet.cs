/*
 * Sheet sides; sosTop is zero, so it is the default value.
 */
namespace ScanToolsPlusLink
{
    public enum SideOfSheet
    {
        sosBottom = 1,
        sosTop = 0
    }
}
