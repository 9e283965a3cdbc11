/*
 * One physiotherapy line, with a physiotherapy code, count, illness and plan codes, free text, a
 * check code and a delete flag.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrPhysiotherapyRow
    {
        public int Id { get; set; }
        public Nullable<int> Physiotherapy_CodeId { get; set; }
        public string Description { get; set; }
        public Nullable<int> Count { get; set; }
        /// <summary>
        /// Nullable, so a row may have no parent id; the class has a single tblSepasCode navigation
        /// for its three code ids.
        /// </summary>
        public Nullable<int> PhysiotherapyId { get; set; }
        public Nullable<int> Illness_CodeId { get; set; }
        public Nullable<int> Plan_CodeId { get; set; }
        public string CheckCode { get; set; }
        public Nullable<bool> isDelete { get; set; }
    
        public virtual emrPhysiotherapy emrPhysiotherapy { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
    }
}
