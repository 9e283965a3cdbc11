/*
 * Holds one message with nullable date, type, hospital and post ids, plus non-nullable clinic and
 * department ids and a direction flag.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetPrivateMessagesByHospitalId_Result
    {
        public int messageId { get; set; }
        public Nullable<System.DateTime> messageDate { get; set; }
        public string messageText { get; set; }
        public Nullable<int> messageTypeId { get; set; }
        public Nullable<int> hospitalId { get; set; }
        public string ImageUrl { get; set; }
        public Nullable<int> PostId { get; set; }
        public int ClinicId { get; set; }
        public int DepartmentId { get; set; }
        /// <summary>
        /// FromUser cannot be null; an unset value reads as false.
        /// </summary>
        public bool FromUser { get; set; }
    }
}
