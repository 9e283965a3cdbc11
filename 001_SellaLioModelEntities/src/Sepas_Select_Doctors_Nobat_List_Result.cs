/*
 * Row shape for a doctor's appointment slot: day number, Date1 text, EN_Date, start and end times,
 * SH_Nezam, SIP_ID, an optional Duration and the AppointmentNumber.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class Sepas_Select_Doctors_Nobat_List_Result
    {
        public long ID { get; set; }
        public int Day { get; set; }
        /// <summary>
        /// Date1 is text while EN_Date is a DateTime, so both forms of the date travel together.
        /// </summary>
        public string Date1 { get; set; }
        public TimeSpan Start_Time { get; set; }
        public TimeSpan End_Time { get; set; }
        public string SH_Nezam { get; set; }
        public Nullable<int> Duration { get; set; }
        public string SIP_ID { get; set; }
        public System.DateTime EN_Date { get; set; }
        public int AppointmentNumber { get; set; }
    }
}
