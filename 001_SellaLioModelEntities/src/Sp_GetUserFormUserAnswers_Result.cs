/*
 * Holds one user's answered form with reason, person type, user details and two optional scores,
 * as plain properties with no logic.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetUserFormUserAnswers_Result
    {
        public int id { get; set; }
        public int formId { get; set; }
        public string formTitle { get; set; }
        public string date { get; set; }
        public string comment { get; set; }
        /// <summary>
        /// reasonId and personTypeId are 16-bit shorts, unlike the int ids.
        /// </summary>
        public short reasonId { get; set; }
        public string reasonTitle { get; set; }
        public short personTypeId { get; set; }
        public string person { get; set; }
        public int userId { get; set; }
        public string userFullName { get; set; }
        public Nullable<int> age { get; set; }
        public Nullable<bool> gender { get; set; }
        public Nullable<int> gradeId { get; set; }
        public Nullable<int> jobId { get; set; }
        public Nullable<int> insuranceId { get; set; }
        /// <summary>
        /// TotalScore and UserAnswerScore are both nullable and are not compared or computed here.
        /// </summary>
        public Nullable<int> TotalScore { get; set; }
        public Nullable<int> UserAnswerScore { get; set; }
    }
}
