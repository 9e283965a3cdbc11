/*
 * Carries one row of doctor date and time data. It has no logic, so every value is whatever the
 * code that fills it assigned.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Data.Entity.Core.Objects;

    public class SP_Sepas_Get_Doctor_Nobat_Dates_Result
    {
        public long ID { get; set; }
        public int Day { get; set; }
        /// <summary>
        /// Date1 is a string and EN_Date is a DateTime, so date comparison or sorting can use
        /// EN_Date without parsing Date1.
        /// </summary>
        public string Date1 { get; set; }
        public System.TimeSpan Start_Time { get; set; }
        public System.TimeSpan End_Time { get; set; }
        public string SH_Nezam { get; set; }
        public Nullable<int> Duration { get; set; }
        public string SIP_ID { get; set; }
        public System.DateTime EN_Date { get; set; }
        public int AppointmentNumber { get; set; }
    }
}
