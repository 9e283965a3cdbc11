/*
 * Stores an identifier with its issuer, assigner, id string and type, and keeps the emrInsurance
 * items that refer to it in a set that the constructor starts empty.
 */
using System;
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public partial class tblSepasIdentifier
    {
        public tblSepasIdentifier()
        {
            this.emrInsurances = new HashSet<emrInsurance>();
        }
    
        public int Id { get; set; }
        public string Issuer { get; set; }
        public string Assigner { get; set; }
        public string SepasId { get; set; }
        public string Type { get; set; }
    
        public virtual ICollection<emrInsurance> emrInsurances { get; set; }
    }
}
