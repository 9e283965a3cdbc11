/*
 * Holds one updated ticket assignment: a long ReserveTransactionId, a plain ShiftId, and nullable
 * DoctorId, TicketNumber, TransactionId, PaymentId, IsPaid and rowNumber.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_UpdateReserveTicketNumbers_Result
    {
        public long ReserveTransactionId { get; set; }
        public Nullable<int> DoctorId { get; set; }
        public int ShiftId { get; set; }
        public Nullable<int> TicketNumber { get; set; }
        public Nullable<long> TransactionId { get; set; }
        public Nullable<long> PaymentId { get; set; }
        public Nullable<bool> IsPaid { get; set; }
        /// <summary>
        /// Nullable long; check HasValue before reading Value, because Value throws
        /// InvalidOperationException when the value is null.
        /// </summary>
        public Nullable<long> rowNumber { get; set; }
    }
}
