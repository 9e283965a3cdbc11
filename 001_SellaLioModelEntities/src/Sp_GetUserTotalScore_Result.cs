using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// The single aggregate row for a user's score. All three sums are nullable, because SUM over
    /// no rows yields NULL; callers should default null to zero.
    /// </summary>
    public class Sp_GetUserTotalScore_Result
    {
        /// <summary>
        /// جمع امتیاز
        /// </summary>
        public Nullable<int> scoreSum { get; set; }

        /// <summary>
        /// جمع العملهای کوپن
        /// </summary>
        public Nullable<int> couponSum { get; set; }

        /// <summary>
        /// جمع کل امتیاز
        /// </summary>
        public Nullable<int> totalScore { get; set; }
    }
}
