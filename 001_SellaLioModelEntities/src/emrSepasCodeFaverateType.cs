/*
 * A lookup row holding an integer Id and a Name.
 */
namespace SellaLio.Model.Entities
{
    public class emrSepasCodeFaverateType
    {
        public int Id { get; set; }
        public string Name { get; set; }
    }
}
