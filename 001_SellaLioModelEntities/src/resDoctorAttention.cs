/*
 * A text note for a doctor user, ordered among the others by its byte DisplayOrder.
 */
namespace SellaLio.Model.Entities
{
    public partial class resDoctorAttention
    {
        public int Id { get; set; }
        public int DoctorUserId { get; set; }
        public string Text { get; set; }
        public byte DisplayOrder { get; set; }
    }
}
