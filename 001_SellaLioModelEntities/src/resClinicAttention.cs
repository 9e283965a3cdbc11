/*
 * Entity for an ordered text note attached to one clinic.
 */
namespace SellaLio.Model.Entities
{
    public partial class resClinicAttention
    {
        public int Id { get; set; }
        public int ClinicId { get; set; }
        public string Text { get; set; }
        /// <summary>
        /// DisplayOrder is a byte, so display positions run from 0 to 255.
        /// </summary>
        public byte DisplayOrder { get; set; }
    
        public virtual resClinic resClinic { get; set; }
    }
}
