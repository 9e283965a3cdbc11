/*
 * Keeps a copy of a cost row's fields by ReserveCostId: clinic, doctor, service type, insurance
 * ids and amount, as of CreateDate.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class resReserveCostChangeLog
    {
        public long Id { get; set; }
        public int ReserveCostId { get; set; }
        public int ClinicId { get; set; }
        public Nullable<int> InsuranceId { get; set; }
        public int DoctorId { get; set; }
        public long Amount { get; set; }
        public int ServiceTypeId { get; set; }
        public Nullable<int> SupplementaryInsuranceId { get; set; }
        public System.DateTime CreateDate { get; set; }
    }
}
