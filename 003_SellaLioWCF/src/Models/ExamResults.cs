/*
 * Groups a required collection of Exam entries under the shared e-file subject fields; an empty
 * collection still passes.
 */
using System.Collections.Generic;
using System.ComponentModel.DataAnnotations;
using System.Runtime.Serialization;


namespace SellaLio.WCF.Models
{
    [DataContract]
    public class ExamResults : EFileSubejct
    {
        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public ICollection<Exam> Exams { get; set; }
    }
}
