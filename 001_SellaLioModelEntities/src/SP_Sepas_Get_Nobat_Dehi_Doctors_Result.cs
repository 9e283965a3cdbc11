/*
 * Carries a flat row with two non-nullable integer codes, C_Pezeshk and C_Takhasos, plus text
 * fields that may each be null.
 */
namespace SellaLio.Model.Entities
{
    using System.Data.Entity.Core.Objects;

    public class SP_Sepas_Get_Nobat_Dehi_Doctors_Result
    {
        public int C_Pezeshk { get; set; }
        public string Name { get; set; }
        public string Family { get; set; }
        public string N_Pez { get; set; }
        public string Sh_Nezam { get; set; }
        public int C_Takhasos { get; set; }
    }
}
