/*
 * Plain data holder for one patient row that combines user, doctor, stay and location values,
 * exposed as public get/set properties with no logic.
 */
using System;

namespace SellaLio.Model.Entities
{
	public class Sp_GetHospitalPatients_Result
	{
		public int UserId { get; set; }
		public string Username { get; set; }
		public string FullName { get; set; }
		public string NationalCode { get; set; }
		public string PhoneNumber { get; set; }
		/// <summary>
		/// Nullable bool, so it has three states: true, false, and null for unknown.
		/// </summary>
		public Nullable<bool> Gender { get; set; }
		/// <summary>
		/// Kept as a string, like AdmissionDate and DischargeDate below; this class does no date
		/// parsing or checking.
		/// </summary>
		public string BirthDay { get; set; }
		public string ImagePath { get; set; }
		public Nullable<int> Sessions { get; set; }
		public Nullable<int> DoctorId { get; set; }
		public string DoctorName { get; set; }
		public string AdmissionDate { get; set; }
		public string DischargeDate { get; set; }
		public int SubjectId { get; set; }
		public int SubjectTypeId { get; set; }
		public string SubjectType { get; set; }
		public string Province { get; set; }
		public string City { get; set; }
		public Nullable<long> rn { get; set; }
	}
}
