/*
 * Describes one coding system: its name and code, the table fields that define and use it,
 * nullable flags for the areas that use it, and the HIS table with its value and display members.
 * The codes that belong to it are gathered in Sepas_Code.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public partial class Sepas_Codding_System
    {
        public Sepas_Codding_System()
        {
            // The set starts empty, so codes can be added to a new instance without a null check.
            this.Sepas_Code = new HashSet<Sepas_Code>();
        }
    
        public int Id { get; set; }
        public string Name { get; set; }
        public string CoddingSystem { get; set; }
        public string DefineTableField { get; set; }
        public string UseTablesField { get; set; }
        /// <summary>
        /// Every Is...Use flag is nullable, so callers must treat null apart from false.
        /// </summary>
        public Nullable<bool> IsBillPatientUse { get; set; }
        public Nullable<bool> IsDeathUse { get; set; }
        public Nullable<bool> IsErjaUse { get; set; }
        public Nullable<bool> IsLaboratoryUse { get; set; }
        public Nullable<bool> IsPathologyUse { get; set; }
        public Nullable<bool> IsBedUse { get; set; }
        public Nullable<bool> IsOnlineAdmisionUse { get; set; }
        public string HIS_Table_Name { get; set; }
        public string HIS_Value_Member { get; set; }
        public string HIS_Display_Member { get; set; }
    
        public virtual ICollection<Sepas_Code> Sepas_Code { get; set; }
    }
}
