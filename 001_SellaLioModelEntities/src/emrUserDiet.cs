/*
 * Assigns a diet pattern to an admission with optional creation, start and end dates, a calorie
 * figure and a description.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrUserDiet
    {
        public int Id { get; set; }
        public Nullable<int> AdmissionId { get; set; }
        public Nullable<int> DietPatternId { get; set; }
        public Nullable<System.DateTime> CreateDate { get; set; }
        public Nullable<System.DateTime> StartDate { get; set; }
        public Nullable<System.DateTime> EndDate { get; set; }
        /// <summary>
        /// Not derived from StartDate and EndDate; with dates three days apart it still reads 0
        /// unless set, since an int defaults to zero.
        /// </summary>
        public int DietTotalDays { get; set; }
        public Nullable<int> DietCalories { get; set; }
        public string Description { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
        public virtual emrDietPatten emrDietPatten { get; set; }
    }
}
