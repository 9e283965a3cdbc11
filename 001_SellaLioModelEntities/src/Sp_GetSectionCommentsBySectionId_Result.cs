/*
 * Holds one section comment with its author name and approval flag, as plain properties.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetSectionCommentsBySectionId_Result
    {
        public int commentId { get; set; }
        public string comment { get; set; }
        /// <summary>
        /// commentDate is a string.
        /// </summary>
        public string commentDate { get; set; }
        public int sectionId { get; set; }
        public bool confirmed { get; set; }
        public string userName { get; set; }
    }
}
