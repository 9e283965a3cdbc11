/*
 * Holds one row of doctor holiday data: an optional id, plus the date as a nullable DateTime and
 * again as text.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class GetDoctorHolidays_Result
    {
        public Nullable<int> Id { get; set; }
        public Nullable<System.DateTime> DateEn { get; set; }
        public string DateFa { get; set; }
    }
}
