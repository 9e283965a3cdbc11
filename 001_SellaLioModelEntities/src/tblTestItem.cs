/*
 * Defines a test item by its code, name, unit and healthy range, all stored as strings, and
 * collects the tblTestResult rows that refer to it.
 */
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public partial class tblTestItem
    {
        public tblTestItem()
        {
            this.tblTestResults = new HashSet<tblTestResult>();
        }
    
        public int Id { get; set; }
        public string Code { get; set; }
        public string Name { get; set; }
        public string Description { get; set; }
        public string Unit { get; set; }
        /// <summary>
        /// HealthyRange is free text, not a numeric range, so any comparison against it has to
        /// parse it first.
        /// </summary>
        public string HealthyRange { get; set; }
    
        public virtual ICollection<tblTestResult> tblTestResults { get; set; }
    }
}
