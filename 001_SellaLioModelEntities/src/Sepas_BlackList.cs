/*
 * Records a failed send for a patient keyed by C_Bimar, with the error message, the time, a
 * description and its send type.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class Sepas_BlackList
    {
        public int Id { get; set; }
        public int C_Bimar { get; set; }
        public string ErrorMessage { get; set; }
        public System.DateTime DateTime { get; set; }
        /// <summary>
        /// Byte key matching the byte Id of the Sepas_SentType row exposed by the navigation below.
        /// </summary>
        public byte SendType { get; set; }
        public string Description { get; set; }
    
        public virtual Sepas_SentType Sepas_SentType { get; set; }
    }
}
