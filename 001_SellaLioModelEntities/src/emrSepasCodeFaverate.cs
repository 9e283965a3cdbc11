/*
 * A named favorite set tied to a doctor, grouping four kinds of child items: plain codes, drug
 * treatments, physiotherapy items and requests. Each child points back by a nullable
 * SepasCodeFaverateId and an emrSepasCodeFaverate navigation.
 */
using System;
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public class emrSepasCodeFaverate
    {
        /// <summary>
        /// All four sets start empty, so a new favorite can be filled one kind at a time.
        /// </summary>
        public emrSepasCodeFaverate()
        {
            this.emrSepasCodeFaverate_Code = new HashSet<emrSepasCodeFaverate_Code>();
            this.emrSepasCodeFaverate_DrugTreatment = new HashSet<emrSepasCodeFaverate_DrugTreatment>();
            this.emrSepasCodeFaverate_Physiotherapy = new HashSet<emrSepasCodeFaverate_Physiotherapy>();
            this.emrSepasCodeFaverate_Request = new HashSet<emrSepasCodeFaverate_Request>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
        /// <summary>
        /// A bare int; emrSepasCodeFaverateType has an Id and a Name, but no navigation here joins
        /// the two.
        /// </summary>
        public Nullable<int> Type { get; set; }
        public Nullable<int> DoctorId { get; set; }
        public Nullable<System.DateTime> CreateDateEn { get; set; }
        public string CreateDateFa { get; set; }
        public Nullable<int> InsuranceType { get; set; }
    
        public virtual ICollection<emrSepasCodeFaverate_Code> emrSepasCodeFaverate_Code { get; set; }
        public virtual ICollection<emrSepasCodeFaverate_DrugTreatment> emrSepasCodeFaverate_DrugTreatment { get; set; }
        public virtual ICollection<emrSepasCodeFaverate_Physiotherapy> emrSepasCodeFaverate_Physiotherapy { get; set; }
        public virtual ICollection<emrSepasCodeFaverate_Request> emrSepasCodeFaverate_Request { get; set; }
    }
}
