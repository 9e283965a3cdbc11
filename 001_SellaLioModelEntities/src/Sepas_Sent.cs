/*
 * Logs one send for a patient keyed by C_Bimar, with the patient, composition and message UIDs,
 * the send time, a send count, and its send type.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class Sepas_Sent
    {
        public int Id { get; set; }
        public int C_Bimar { get; set; }
        public string PatientUID { get; set; }
        public string CompositionUID { get; set; }
        public string MessageUID { get; set; }
        public System.DateTime SendDateTime { get; set; }
        /// <summary>
        /// Byte key matching Sepas_SentType.Id.
        /// </summary>
        public byte SendType { get; set; }
        public int SendCount { get; set; }
    
        public virtual Sepas_SentType Sepas_SentType { get; set; }
    }
}
