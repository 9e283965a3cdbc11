/*
 * A lookup pairing an integer id with a display title.
 */
namespace SellaLio.Model.Entities
{
    public partial class emrExamType
    {
        public int Id { get; set; }
        public string Title { get; set; }
    }
}
