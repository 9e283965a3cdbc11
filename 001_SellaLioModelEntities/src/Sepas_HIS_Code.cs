/*
 * Maps a Sepas code to an HIS code within one coding system, with the name on each side.
 */
namespace SellaLio.Model.Entities
{
    public partial class Sepas_HIS_Code
    {
        public int CoddingSystem { get; set; }
        public string SepasCode { get; set; }
        public string HISCode { get; set; }
        public string Sepas_Name { get; set; }
        public string HIS_Name { get; set; }
    }
}
