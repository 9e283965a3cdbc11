/*
 * Pairs a category id with its title as a plain data holder.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetPostCategoriesById_Result
    {
        public int categoryId { get; set; }
        public string categoryTitle { get; set; }
    }
}
