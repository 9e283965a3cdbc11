/*
 * Drug entity with code, name and description, linked to the drugs recorded on subject files.
 */
namespace SellaLio.Model.Entities
{
    using System.Collections.Generic;
    
    public class tblDrug
    {
        /// <summary>
        /// Starting tblEFileDrugs as an empty set keeps it non-null on new instances.
        /// </summary>
        public tblDrug()
        {
            this.tblEFileDrugs = new HashSet<tblEFileDrug>();
        }
    
        public int Id { get; set; }
        public string Code { get; set; }
        public string Name { get; set; }
        public string Description { get; set; }
    
        public virtual ICollection<tblEFileDrug> tblEFileDrugs { get; set; }
    }
}
