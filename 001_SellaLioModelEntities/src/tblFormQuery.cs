/*
 * Reusable form question ordered by a short Row, owned by a user and shared across forms.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public class tblFormQuery
    {
        /// <summary>
        /// tblForms starts empty, so it is never null on a new question.
        /// </summary>
        public tblFormQuery()
        {
            this.tblForms = new HashSet<tblForm>();
        }
    
        public int Id { get; set; }
        public string Question { get; set; }
        public short Row { get; set; }
        public System.DateTime CreateDate { get; set; }
        public int UserId { get; set; }
    
        public virtual tblUser tblUser { get; set; }
        public virtual ICollection<tblForm> tblForms { get; set; }
    }
}
