/*
 * Holds a doctor's appointment slot with most fields as text: Day, Date1, the start and end times,
 * and the booking start and end dates are strings, while EN_Date is a DateTime.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class Sepas_T_Nobat_Doctor_Dates
    {
        /// <summary>
        /// ID is nullable, unlike the long ID on Sepas_Select_Doctors_Nobat_List_Result.
        /// </summary>
        public Nullable<int> ID { get; set; }
        public string Day { get; set; }
        public string Date1 { get; set; }
        /// <summary>
        /// These times are strings here but TimeSpan on the similar list result, so copying between
        /// the two needs parsing.
        /// </summary>
        public string Start_Time { get; set; }
        public string End_Time { get; set; }
        public string SH_Nezam { get; set; }
        public Nullable<int> Duration { get; set; }
        public string SIP_ID { get; set; }
        public System.DateTime EN_Date { get; set; }
        public int AppointmentNumber { get; set; }
        public string Booking_Start_Date { get; set; }
        public string Booking_End_Date { get; set; }
        public int StatusId { get; set; }
        public Nullable<int> ReserveTypeId { get; set; }
        public string ReserveTypeTitle { get; set; }
    }
}
