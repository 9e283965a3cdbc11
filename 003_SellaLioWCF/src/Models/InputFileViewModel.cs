/*
 * Carries one uploaded file's bytes, name, type and target e-file id, together with the caller's
 * credentials.
 */
using System.ComponentModel.DataAnnotations;
using System.Runtime.Serialization;

namespace SellaLio.WCF.Models
{
    public class InputFileViewModel
    {
        /// <summary>
        /// Sets FolderName to "ExamResult" by default, so a caller that sets no folder still gets
        /// one.
        /// </summary>
        public InputFileViewModel()
        {
            FolderName = "ExamResult";
        }

        [DataMember]
        public string EfileId { get; set; }

        [DataMember]
        public string FolderName { get; set; }

        [DataMember]
        public string FileName { get; set; }

        [DataMember]
        public byte[] fileContents { get; set; }

        [DataMember]
        public FileType fileType { get; set; }

        [DataMember]
        public User User { get; set; }

    }
}
