/*
 * Holds appointment counts by category plus a StartDate, and every member is nullable. Lifted C#
 * arithmetic propagates null: if AllCount is null, then `AllCount + 5` is also null, so totals
 * need `?? 0` on each term.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetSendAppointmentsCount_Result
    {
        public Nullable<System.DateTime> StartDate { get; set; }
        public Nullable<int> AllCount { get; set; }
        public Nullable<int> NotSendCount { get; set; }
        public Nullable<int> EmptyCount { get; set; }
        public Nullable<int> ReserveCount { get; set; }
        public Nullable<int> VisitedCount { get; set; }
        public Nullable<int> CanceledCount { get; set; }
        public Nullable<int> HolidayCount { get; set; }
        public Nullable<int> DeletedCount { get; set; }
    }
}
