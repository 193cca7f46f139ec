/*
 * Wait reasons; LampWarmup is zero, so it is the default value.
 */
namespace ScanToolsPlusLink
{
    public enum WaitReason
    {
        InitializingScanner = 2,
        LampWarmup = 0,
        ManualFeed = 1
    }
}
