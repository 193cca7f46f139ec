/*
 * Stacker targets numbered from 1, so default(Stacker), zero, has no name.
 */
namespace ScanToolsPlusLink
{
    public enum Stacker
    {
        stAlternate = 1,
        stOutput = 2,
        stSelect = 3
    }
}
