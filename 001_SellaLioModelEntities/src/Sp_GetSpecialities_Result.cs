/*
 * Holds one speciality's id, title and description.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetSpecialities_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public string description { get; set; }
    }
}
