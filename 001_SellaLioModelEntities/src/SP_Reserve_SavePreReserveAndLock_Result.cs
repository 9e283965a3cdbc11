/*
 * Carries the ids and MSG text returned from a save-and-lock step. ReservedShiftId alone is
 * nullable, so it is the only id that can report no value; the other ids read 0 when unset.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class SP_Reserve_SavePreReserveAndLock_Result
    {
        public Nullable<int> ReservedShiftId { get; set; }
        public int ReservedLockId { get; set; }
        public int PreReserveId { get; set; }
        public long TransactionId { get; set; }
        public string MSG { get; set; }
    }
}
