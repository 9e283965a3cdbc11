/*
 * Entity for a banking type with a name and description, linked to many hospital banking type
 * rows.
 */
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public partial class resBankingType
    {
        /// <summary>
        /// Starts the collection as an empty HashSet so children can be added to a new instance
        /// without a null check.
        /// </summary>
        public resBankingType()
        {
            this.resHospitalBankingTypes = new HashSet<resHospitalBankingType>();
        }
    
        public int Id { get; set; }
        public string Name { get; set; }
        public string Description { get; set; }
    
        public virtual ICollection<resHospitalBankingType> resHospitalBankingTypes { get; set; }
    }
}
