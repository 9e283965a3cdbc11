/*
 * Row shape for the death record of one admission: the death date as a nullable DateTime and as a
 * string, and nullable code ids for location, hospital ward, cause and status.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class SP_EMR_GetDeathDetail_Result
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        public Nullable<System.DateTime> DeathDateEn { get; set; }
        public string DeathDateFa { get; set; }
        public Nullable<int> DeathLocation_CodeId { get; set; }
        public Nullable<int> HospitalWard_CodeId { get; set; }
        public Nullable<int> Cause_CodeId { get; set; }
        public Nullable<int> Status_CodeId { get; set; }
    }
}
