/*
 * Wait responses including the negative NotifyDone, so the underlying type must stay signed.
 */
namespace ScanToolsPlusLink
{
    public enum WaitResponse
    {
        Display = 0,
        NotifyDone = -1,
        NotifyEverySecond = 1
    }
}
