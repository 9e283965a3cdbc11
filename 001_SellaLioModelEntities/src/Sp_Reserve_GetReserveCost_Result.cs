/*
 * amount and free are plain numbers that read 0 when unset, while commission alone can be null.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetReserveCost_Result
    {
        public long amount { get; set; }
        public Nullable<long> commission { get; set; }
        public int free { get; set; }
    }
}
