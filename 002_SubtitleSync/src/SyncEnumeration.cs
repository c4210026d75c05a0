/*
 * Defines the two directions, increase or decrease, for shifting timing.
 */
namespace Subtitle.Sync
{
    class SyncEnumeration
    {
        public enum STATUS
        {
            Increase,
            Decrease
        }
    }
}
