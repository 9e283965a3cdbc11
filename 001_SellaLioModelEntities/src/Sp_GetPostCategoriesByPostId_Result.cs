/*
 * Pairs a category title with its id; there is no logic beyond getters and setters.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetPostCategoriesByPostId_Result
    {
        public string categoryTitle { get; set; }
        public int categoryId { get; set; }
    }
}
