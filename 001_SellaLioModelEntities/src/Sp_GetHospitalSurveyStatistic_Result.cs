/*
 * Holds a hospital id and three counts; the counts are nullable, so null is kept apart from a real
 * 0.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetHospitalSurveyStatistic_Result
    {
        public int hospitalId { get; set; }
        public int? DepartmentCount { get; set; }
        public int? CommentCount { get; set; }
        public int? ReadCommentCount { get; set; }
    }
}
