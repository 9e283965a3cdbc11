/*
 * Holds patient details for setting an appointment: national code, birth date, name, family and
 * father's name, sex, phones, address and postal code, with ReferralID, HID, TQID and an optional
 * C_Pez.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class Sepas_T_Set_Appointments
    {
        public int ID { get; set; }
        public string NationCode { get; set; }
        public string BirthDate { get; set; }
        public string Name { get; set; }
        public string Family { get; set; }
        public string FatherName { get; set; }
        /// <summary>
        /// Sex is a nullable byte, so an unknown value is null rather than zero.
        /// </summary>
        public Nullable<byte> Sex { get; set; }
        public string HomeTel { get; set; }
        public string Mobile { get; set; }
        public string Address { get; set; }
        public string PostalCode { get; set; }
        public string ReferralID { get; set; }
        public string HID { get; set; }
        public string TQID { get; set; }
        public Nullable<int> C_Pez { get; set; }
    }
}
