/*
 * Holds one post comment with its approval flag, author name and ids, as plain properties.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetPostCommentsById_Result
    {
        public bool confirmed { get; set; }
        public string comment { get; set; }
        public string commentDate { get; set; }
        public string userName { get; set; }
        public int commentId { get; set; }
        public int postId { get; set; }
    }
}
