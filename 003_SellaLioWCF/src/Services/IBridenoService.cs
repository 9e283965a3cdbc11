/*
 * Declares a REST-style WCF contract in which every operation is an HTTP POST to its own relative
 * path and returns XML. Most operations take one model as the whole request body and answer with a
 * Message. The upload and diagnosis-lookup operations wrap their results in ApiResult, and
 * GetHospitalList returns a plain list. Implementations supply the Task-returning operations as
 * asynchronous methods.
 */
using System.Collections.Generic;
using System.ServiceModel;
using System.ServiceModel.Web;
using System.Threading.Tasks;
using SellaLio.WCF.Models;
using SellaLio.WCF.Models.DataContractModels;

namespace SellaLio.WCF.Services
{
    [ServiceContract]
    public interface IBridenoService
    {
        /// <summary>
        /// WrappedRequest is needed because there are two parameters: the body must be an element
        /// named for the operation that holds user and userId child elements, since Bare allows
        /// only one body parameter.
        /// </summary>
        [OperationContract]
        [WebInvoke(Method = "POST",
                   ResponseFormat = WebMessageFormat.Xml,
                   BodyStyle = WebMessageBodyStyle.WrappedRequest,
                   UriTemplate = "UpdateUserPassword/")]
        Task<Message> UpdateUserPassword(User user, int userId);

        /// <summary>
        /// Bare means the request body is the serialized model itself, with no wrapper element;
        /// each Add operation below uses the same shape.
        /// </summary>
        [OperationContract]
        [WebInvoke(Method = "POST",
                   ResponseFormat = WebMessageFormat.Xml,
                   BodyStyle = WebMessageBodyStyle.Bare,
                   UriTemplate = "AddEFileSummary/")]
        Task<Message> AddEFileSummary(EFileSummary model);

        [OperationContract]
        [WebInvoke(Method = "POST",
                   ResponseFormat = WebMessageFormat.Xml,
                   BodyStyle = WebMessageBodyStyle.Bare,
                   UriTemplate = "AddExamResults/")]
        Task<Message> AddExamResults(ExamResults model);

        [OperationContract]
        [WebInvoke(Method = "POST",
                   ResponseFormat = WebMessageFormat.Xml,
                   BodyStyle = WebMessageBodyStyle.Bare,
                   UriTemplate = "AddImagingResult/")]
        Task<Message> AddImagingResult(ImagingResult model);

        [OperationContract]
        [WebInvoke(Method = "POST",
                   ResponseFormat = WebMessageFormat.Xml,
                   BodyStyle = WebMessageBodyStyle.Bare,
                   UriTemplate = "AddPatientDrugs/")]
        Task<Message> AddPatientDrugs(PatientDrugs model);

        [OperationContract]
        [WebInvoke(Method = "POST",
                   ResponseFormat = WebMessageFormat.Xml,
                   BodyStyle = WebMessageBodyStyle.Bare,
                   UriTemplate = "AddDoctorAdvise/")]
        Task<Message> AddDoctorAdvise(DoctorAdvise model);

        [OperationContract]
        [WebInvoke(Method = "POST",
                   ResponseFormat = WebMessageFormat.Xml,
                   BodyStyle = WebMessageBodyStyle.Bare,
                   UriTemplate = "AddHomeCare/")]
        Task<Message> AddHomeCare(HomeCare model);

        [OperationContract]
        [WebInvoke(Method = "POST",
               ResponseFormat = WebMessageFormat.Xml,
               BodyStyle = WebMessageBodyStyle.Bare,
               UriTemplate = "AddSurgery/")]
        Task<Message> AddSurgery(Surgery model);

        [OperationContract]
        [WebInvoke(Method = "POST",
               ResponseFormat = WebMessageFormat.Xml,
               BodyStyle = WebMessageBodyStyle.Bare,
               UriTemplate = "AddOtherSubject/")]
        Task<Message> AddOtherSubject(OtherSubject model);

        [OperationContract]
        [WebInvoke(Method = "POST",
               ResponseFormat = WebMessageFormat.Xml,
               BodyStyle = WebMessageBodyStyle.Bare,
               UriTemplate = "AddPatientAdmission/")]
        Task<Message> AddPatientAdmission(PatientAdmission model);

        [OperationContract]
        [WebInvoke(Method = "POST",
               ResponseFormat = WebMessageFormat.Xml,
               BodyStyle = WebMessageBodyStyle.Bare,
               UriTemplate = "AddPatientDischarge/")]
        Task<Message> AddPatientDischarge(PatientDischarge model);

        /// <summary>
        /// Takes no parameters, so a POST with an empty body reaches it; unlike every other
        /// operation here it returns its list directly rather than a Task.
        /// </summary>
        [OperationContract]
        [WebInvoke(Method = "POST",
               ResponseFormat = WebMessageFormat.Xml,
               BodyStyle = WebMessageBodyStyle.Bare,
               UriTemplate = "GetHospitalList/")]
        List<Hospital> GetHospitalList();

        /// <summary>
        /// Takes an AdmisionModel as the bare body; the request path must match the UriTemplate
        /// exactly as written.
        /// </summary>
        [OperationContract]
        [WebInvoke(Method = "POST",
               ResponseFormat = WebMessageFormat.Xml,
               BodyStyle = WebMessageBodyStyle.Bare,
               UriTemplate = "CreateAddmissionForVisit/")]
        Task<Message> CreateAddmissionForVisit(AdmisionModel model);

        [OperationContract]
        [WebInvoke(Method = "POST",
               ResponseFormat = WebMessageFormat.Xml,
               BodyStyle = WebMessageBodyStyle.Bare,
               UriTemplate = "AddEfileDiagnosis/")]
        Task<Message> AddEfileDiagnosis(PatientDiagnosis model);

        /// <summary>
        /// Wrapped because it has two string parameters, NationalCode and Date; the empty-string
        /// default of Date applies only where C# code calls the interface directly, since WCF fills
        /// the parameter from the request body.
        /// </summary>
        [OperationContract]
        [WebInvoke(Method = "POST",
               ResponseFormat = WebMessageFormat.Xml,
               BodyStyle = WebMessageBodyStyle.WrappedRequest,
               UriTemplate = "GetAmoozeshUrlByDiagnosis/")]
        Task<ApiResult<List<ResponsePostDiagnosisPatientViewModel>>> GetAmoozeshUrlByDiagnosis(string NationalCode, string Date ="");

        /// <summary>
        /// Upload and OnlyUploadFile share the InputFileViewModel body and the
        /// ApiResult&lt;string&gt; reply, so in this contract only their paths tell them apart.
        /// </summary>
        [OperationContract]
        [WebInvoke(Method = "POST",
               ResponseFormat = WebMessageFormat.Xml,
               BodyStyle = WebMessageBodyStyle.Bare,
               UriTemplate = "Upload/")]
        Task<ApiResult<string>> Upload(InputFileViewModel input);

        [OperationContract]
        [WebInvoke(Method = "POST",
               ResponseFormat = WebMessageFormat.Xml,
               BodyStyle = WebMessageBodyStyle.Bare,
               UriTemplate = "OnlyUploadFile/")]
        Task<ApiResult<string>> OnlyUploadFile(InputFileViewModel input);

        /// <summary>
        /// Takes an EFileDicomDto as the bare body and, like the Add operations, answers with a
        /// Message.
        /// </summary>
        [OperationContract]
        [WebInvoke(Method = "POST",
               ResponseFormat = WebMessageFormat.Xml,
               BodyStyle = WebMessageBodyStyle.Bare,
               UriTemplate = "AddPacsFiles/")]
        Task<Message> AddPacsFiles(EFileDicomDto model);


    }
}
