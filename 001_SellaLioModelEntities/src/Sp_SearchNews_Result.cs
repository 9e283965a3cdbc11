/*
 * Carries one news row with no logic. The integer keys are never null, but CreateDate is text, so
 * ordering by date needs parsing.
 */
namespace SellaLio.Model.Entities
{
    using System.Data.Entity.Core.Objects;

    public class Sp_SearchNews_Result
    {
        public int Id { get; set; }
        public string Title { get; set; }
        public string CreateDate { get; set; }
        public string Description { get; set; }
        public string Image { get; set; }
        public int HospitalId { get; set; }
    }
}
