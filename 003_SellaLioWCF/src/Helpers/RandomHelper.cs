/*
 * Returns a cryptographically random int in [min, max), with max excluded, drawing from one shared
 * generator under a lock; equal bounds return min.
 */
using System;
using System.Security.Cryptography;

namespace SellaLio.WCF.Helpers
{
    public static class RandomHelper
    {
        private static readonly RandomNumberGenerator random = RandomNumberGenerator.Create();
        private static readonly object syncLock = new object();

        public static int RandomNumber(int min, int max)
        {
            if (min > max)
            {
                throw new ArgumentOutOfRangeException("min");
            }
            long range = (long)max - min;
            if (range == 0)
            {
                return min;
            }
            // Rejection keeps results even. For min 0 and max 10, 2^32 % 10 = 6 and limit =
            // 4294967289, so 4294967290 accepted values map evenly onto 0..9, and larger draws are
            // retried.
            uint limit = uint.MaxValue - (uint)(((long)uint.MaxValue + 1) % range);
            var bytes = new byte[4];
            uint value;
            lock (syncLock)
            {
                do
                {
                    random.GetBytes(bytes);
                    value = BitConverter.ToUInt32(bytes, 0);
                } while (value > limit);
            }
            return (int)(min + value % range);
        }
    }
}
