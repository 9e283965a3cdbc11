/*
 * Records one ScoreAmount for a user, ActionId and ClinicId, with optional TransactionId,
 * FormUserAnswerId, TestResultId and EMRFormId links.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class tblUserScore
    {
        public int Id { get; set; }
        public int UserId { get; set; }
        public int ClinicId { get; set; }
        public int ActionId { get; set; }
        public int ScoreAmount { get; set; }
        public System.DateTime CreateDate { get; set; }
        /// <summary>
        /// CreateDate is required, while AssignDate is nullable and may stay null.
        /// </summary>
        public Nullable<System.DateTime> AssignDate { get; set; }
        /// <summary>
        /// TransactionId is long?, unlike the int? ids, so it can hold values above int.MaxValue.
        /// </summary>
        public Nullable<long> TransactionId { get; set; }
        public Nullable<int> FormUserAnswerId { get; set; }
        public Nullable<int> TestResultId { get; set; }
        public Nullable<int> EMRFormId { get; set; }
    
        public virtual tblTestResult tblTestResult { get; set; }
        public virtual tblUser tblUser { get; set; }
    }
}
