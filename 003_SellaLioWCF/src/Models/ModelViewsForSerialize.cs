/*
 * Defines the shared value objects used by the e-file and admission contracts: dates, times, coded
 * text, identifiers, patient and provider details, insurance, service, location, visit data and
 * caller credentials, plus a few message and view types. Validation rules live in DataAnnotations
 * attributes, while DataMember IsRequired separately controls whether the serializer demands an
 * element. For nested objects, Required checks only that they are present; their own rules apply
 * when they are validated themselves.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.Runtime.Serialization;

namespace SellaLio.WCF.Models
{
    /// <summary>
    /// Pairs a hospital id with its name.
    /// </summary>
    [DataContract]
    public class Hospital
    {
        [DataMember]
        public int hospitalId { get; set; }
        [DataMember]
        public string hospitalName { get; set; }
    }

    /// <summary>
    /// Message payload with text, case id, result link, token, clinic name and note; none of these
    /// members is required.
    /// </summary>
    [DataContract]
    public class Message
    {
        [DataMember]
        public int Id { get; set; }

        [DataMember]
        public string Text { get; set; }

        [DataMember]
        public int CaseId { get; set; }

        [DataMember]
        public string ResultLink { get; set; }

        [DataMember]
        public string Token { get; set; }
        [DataMember]
        public string ClinicName { get; set; }

        [DataMember]
        public string NoteDescription { get; set; }
    }

    /// <summary>
    /// Has no DataContract attribute; it simply holds a token and a URL.
    /// </summary>
    public class ResponsePostDiagnosisPatientViewModel
    {
        public string Token { get; set; }
        public string Url { get; set; }
    }
    /// <summary>
    /// Visit data for an admission. AdmissionId and cost are strings, so Required rejects null,
    /// empty and whitespace values.
    /// </summary>
    [DataContract]
    public class VisitInfoVO
    {
        /// <summary>
        /// Optional DateTime kept alongside the DO_DATE AdmissionDate; nothing here ties the two
        /// together.
        /// </summary>
        [DataMember]
        public DateTime? AdmissionDateEn { get; set; }

        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "کد پذیرش را وارد کنید")]
        public string AdmissionId { get; set; }
        [DataMember]
        public string referalId { get; set; }

        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = " مبلغ را وارد کنید")]
        public string cost { get; set; }

        [DataMember]
        public DO_DATE AdmissionDate { get; set; }
    }

    [DataContract]
    public class LocationInfoVO
    {
        [DataMember]
        public String SiamCode { get; set; }
    }
    /// <summary>
    /// Only InsuranceCode is required; the number and date are free strings with no format check.
    /// </summary>
    [DataContract]
    public class InsuranceVo
    {
        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = " کد بیمه بیمار را وارد کنید")]
        public String InsuranceCode { get; set; }

        [DataMember]
        public String InsuranceNumber { get; set; }

        [DataMember]
        public String InsuranceDate { get; set; }
    }

    [DataContract]
    public class ServiceVO
    {
        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = " کد خدمت را وارد کنید")]
        public String ServiceCode { get; set; }
    }
    /// <summary>
    /// Plain type without contract or validation attributes; Gender is stored as a byte whose
    /// values are not defined here.
    /// </summary>
    public class Patient
    {

        public string FirstName { get; set; }
        public string LastName { get; set; }
        public string PhoneNumber { get; set; }
        public string City { get; set; }
        public string Province { get; set; }
        public byte Gender { get; set; }
        public DO_DATE BirthDate { get; set; }
    }

    /// <summary>
    /// Time of day split into nullable parts so that Required can reject a missing value; Range
    /// then bounds each part that is present.
    /// </summary>
    [DataContract]
    public class DO_TIME
    {

        /// <summary>
        /// Example: Hour 23 passes, 24 fails the 0–23 range, and null fails Required.
        /// </summary>
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        [Range(0, 23, ErrorMessage = "{0}: باید 2 رقمی و بین 0 تا 23 باشد")]
        [DataMember(IsRequired = true)]
        public int? Hour { get; set; }

        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        [Range(0, 59, ErrorMessage = "{0}: باید 2 رقمی و بصورت صحیح باشد")]
        [DataMember(IsRequired = true)]
        public int? Minute { get; set; }


        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        [Range(0, 59, ErrorMessage = "{0}: باید 42 رقمی و بصورت صحیح باشد")]
        [DataMember(IsRequired = true)]
        public int? Second { get; set; }
    }

    /// <summary>
    /// Coded value with its text and terminology id; all three strings are required and must be
    /// non-blank.
    /// </summary>
    [DataContract]
    public class DO_CODED_TEXT
    {
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        [DataMember(IsRequired = true)]
        public string Value { get; set; }

        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        [DataMember(IsRequired = true)]
        public string CodedString { get; set; }

        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        [DataMember(IsRequired = true)]
        public string TerminologyID { get; set; }
    }


    /// <summary>
    /// Date split into nullable Year, Month and Day, so a missing part fails Required instead of
    /// defaulting to 0.
    /// </summary>
    [DataContract]
    public class DO_DATE
    {

        /// <summary>
        /// Year must fall between 1300 and 3000; for example, 1299 fails and 1500 passes.
        /// </summary>
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        [Range(1300, 3000, ErrorMessage = "{0}: باید 4 رقمی و بصورت صحیح باشد")]
        [DataMember(IsRequired = true)]
        public int? Year { get; set; }

        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        [Range(1, 12, ErrorMessage = "{0}: فقط اعداد بین {1} تا {2} قابل قبول می باشد")]
        [DataMember(IsRequired = true)]
        public int? Month { get; set; }

        /// <summary>
        /// Each part is range-checked on its own and nothing compares Day with Month, so Month 2
        /// with Day 31 passes these attributes.
        /// </summary>
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        [Range(1, 31, ErrorMessage = "{0}: فقط اعداد بین {1} تا {2} قابل قبول می باشد")]
        [DataMember(IsRequired = true)]
        public int? Day { get; set; }
    }

    /// <summary>
    /// Identifier with issuer, assigner, id and type; each of the four is a required string.
    /// </summary>
    [DataContract]
    public class DO_IDENTIFIER
    {
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        [DataMember(IsRequired = true)]
        public string Issuer { get; set; }
        
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        [DataMember(IsRequired = true)]
        public string Assigner { get; set; }
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        [DataMember(IsRequired = true)]
        public string Id { get; set; }
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        [DataMember(IsRequired = true)]
        public string Type { get; set; }

    }

    /// <summary>
    /// Provider details in which only Identifier is required; names, role and specialty are
    /// optional.
    /// </summary>
    [DataContract]
    public class HealthcareProviderVO
    {
        [DataMember]
        public string FirstName { get; set; }
        [DataMember]
        public string LastName { get; set; }
        [DataMember]
        public string FullName { get; set; }
       
        /// <summary>
        /// Required only checks that Identifier is non-null; DataAnnotations does not descend into
        /// its four required strings by itself.
        /// </summary>
        [Required(ErrorMessage = "کد نظام پزشکی الزامی است")]
        [DataMember(IsRequired = true)]
        public DO_IDENTIFIER Identifier { get; set; }
        [DataMember]
        public DO_CODED_TEXT Role { get; set; }
        [DataMember]
        public DO_CODED_TEXT Specialty { get; set; }

    }

    /// <summary>
    /// Patient demographics in which NationalCode is the only required member; coded fields reuse
    /// DO_CODED_TEXT and areas use HighLevelAreaVO.
    /// </summary>
    [DataContract]
    public class PersonInfoVO
    {
        [DataMember]
        public string FirstName { get; set; }

        [DataMember]
        public string LastName { get; set; }

        [DataMember]
        public string FullName { get; set; }

        [DataMember]
        public DO_CODED_TEXT MaritalStatus { get; set; }

        [DataMember]
        public DO_CODED_TEXT Nationality { get; set; }

        [DataMember]
        public DO_CODED_TEXT Gender { get; set; }

        [DataMember]
        public DO_DATE BirthDate { get; set; }

        [DataMember]
        public DO_CODED_TEXT BirthDateAccuracy { get; set; }

        [DataMember]
        public string Father_FirstName { get; set; }

        [DataMember]
        public string Father_LastName { get; set; }

        [DataMember]
        public string Mother_FirstName { get; set; }

        [DataMember]
        public string Mother_LastName { get; set; }

        [DataMember]
        public string FullAddress { get; set; }

        [DataMember]
        public string IDCardNumber { get; set; }

        /// <summary>
        /// Minimum and maximum length are both 10, so only exactly 10 characters pass and 9 or 11
        /// fail; no check is made that the characters are digits.
        /// </summary>
        [Required(ErrorMessage = "کد ملی الزامی است")]
        [StringLength(10, ErrorMessage = "{0}: باید 10 رقمی باشد", MinimumLength = 10)]
        [DataMember(IsRequired = true)]
        public string NationalCode { get; set; }

        [DataMember]
        public string PostalCode { get; set; }

        [DataMember]
        public string HomeTel { get; set; }

        [DataMember]
        public string MobileNumber { get; set; }

        [DataMember]
        public DO_CODED_TEXT EducationLevel { get; set; }

        [DataMember]
        public DO_CODED_TEXT Job { get; set; }

        [DataMember]
        public string JobDescription { get; set; }

        [DataMember]
        public HighLevelAreaVO LivingPlaceArea { get; set; }

        [DataMember]
        public HighLevelAreaVO BirthPlaceArea { get; set; }

        [DataMember]
        public HighLevelAreaVO IDIssueArea { get; set; }

        [DataMember]
        public DO_CODED_TEXT OtherIdentifiers { get; set; }

        [DataMember]
        public DO_CODED_TEXT BloodType { get; set; }


    }

    /// <summary>
    /// Caller credentials embedded in admission, e-file and file-upload requests.
    /// </summary>
    [DataContract]
    public class User
    {
        /// <summary>
        /// TerminalId is a non-nullable int, so Required cannot fail on it; IsRequired on the
        /// contract is what demands the element.
        /// </summary>
        [Required(ErrorMessage = "ترمینال کد را وارد کنید")]
        [DataMember(IsRequired = true)]
        public int TerminalId { get; set; }

        /// <summary>
        /// Username and Password must pass validation, but the serializer does not demand them
        /// because their DataMember lacks IsRequired.
        /// </summary>
        [Required(ErrorMessage = "نام کاربری را وارد کنید")]
        [DataMember]
        public string Username { get; set; }

        [Required(ErrorMessage = "پسورد را وارد کنید")]
        [DataMember]
        public string Password { get; set; }
    }
}
