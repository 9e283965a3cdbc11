/*
 * Holds a hospital's id, name and terminal id as public get/set properties.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetHospital_Result
    {
        public int hospitalId { get; set; }
        public string hospitalName { get; set; }
        public int TerminalId { get; set; }
    }
}
