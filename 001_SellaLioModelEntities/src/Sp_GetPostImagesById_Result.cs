/*
 * Links one image string to a post id and its own image id.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetPostImagesById_Result
    {
        public string image { get; set; }
        public int postId { get; set; }
        public int imageId { get; set; }
    }
}
