/*
 * Holds one province with its id and title plus the owning country's id and title.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetProvincesByCountryId_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public int countryId { get; set; }
        public string countryTitle { get; set; }
    }
}
