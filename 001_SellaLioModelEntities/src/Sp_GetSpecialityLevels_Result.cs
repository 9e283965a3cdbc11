/*
 * Holds one speciality level: an int id, a string title and a short description.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetSpecialityLevels_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public short description { get; set; }
    }
}
