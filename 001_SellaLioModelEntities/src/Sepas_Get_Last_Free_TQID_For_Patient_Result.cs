/*
 * Row shape for a free TQID slot of a patient: tracking number, NobatDate as text, and its time
 * window.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class Sepas_Get_Last_Free_TQID_For_Patient_Result
    {
        public string TrackingNumber { get; set; }
        public string NobatDate { get; set; }
        public TimeSpan TimeFrom { get; set; }
        public TimeSpan TimeTo { get; set; }
    }
}
