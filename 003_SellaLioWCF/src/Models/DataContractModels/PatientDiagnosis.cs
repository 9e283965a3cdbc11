/*
 * Attaches a required list of diagnosis entries to the shared e-file subject fields. Each entry
 * holds its ICD code, type, name and severity as plain strings.
 */
using System.Collections.Generic;
using System.ComponentModel.DataAnnotations;
using System.Runtime.Serialization;

namespace SellaLio.WCF.Models.DataContractModels
{
    public class PatientDiagnosis:EFileSubejct
    {
        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public ICollection<Diagnosis> Diagnosis { get; set; }
    }

    /// <summary>
    /// Has no serialization or validation attributes, so DataAnnotations checks none of its fields.
    /// </summary>
    public class Diagnosis
    {
        public int Id { get; set; }
        public int EfileSubjectId { get; set; }
        public string ICDCode { get; set; }
        public string ICDType { get; set; }
        public string ICDName { get; set; }
        public string Severity { get; set; }
    }
}
