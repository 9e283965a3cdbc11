/*
 * Holds two strings, Code and Onvan, with no logic or checks, so either may be null.
 */
namespace SellaLio.Model.Entities
{
    using System.Data.Entity.Core.Objects;

    public class SP_Sepas_Get_HIS_Table_Codes_Result
    {
        public string Code { get; set; }
        public string Onvan { get; set; }
    }
}
