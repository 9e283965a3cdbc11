/*
 * Row shape for a diagnosis: its text, comment and status, an integer severity, and its date and
 * time both held as strings.
 */
namespace SellaLio.Model.Entities
{
    public partial class SP_EMR_GetDiagnosis_Result
    {
        public string Comment { get; set; }
        public string Diagnosis { get; set; }
        public int Id { get; set; }
        public string DateFa { get; set; }
        public string Status { get; set; }
        public int Severity { get; set; }
        public string time { get; set; }
    }
}
