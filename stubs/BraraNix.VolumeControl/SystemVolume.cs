// Stand-in for BraraNix.VolumeControl (class SystemVolume), the vendor library that reads and sets
// the system's master volume. There is no mixer here: the level (0..100, starting at 100) is kept
// in memory for the life of the process.
using System;
using System.Threading;

namespace BraraNix.VolumeControl
{
    public class SystemVolume
    {
        private static int level = 100;

        public static int GetMasterVolume()
        {
            return Volatile.Read(ref level);
        }

        public static void SetMasterVolume(int value)
        {
            Volatile.Write(ref level, Math.Max(0, Math.Min(100, value)));
        }
    }
}
