/*
 * A lookup pairing an integer id with a display title.
 */
namespace SellaLio.Model.Entities
{
    public partial class emrAdmissionType
    {
        public int Id { get; set; }
        public string Title { get; set; }
    }
}
