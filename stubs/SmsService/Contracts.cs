// Stand-in for the SMS provider's two web services: copies of the called operations of
// ralviraSMSService.ISendService and SMSService.SendSoap, with the same names, namespaces and actions.
using System.ServiceModel;

namespace SmsService
{
    [ServiceContract(Name = "ISendService", Namespace = "http://tempuri.org/")]
    public interface ISendService
    {
        [OperationContract(Action = "http://tempuri.org/ISendService/SendSMS", ReplyAction = "http://tempuri.org/ISendService/SendSMSResponse")]
        int SendSMS(string userName, string password, string fromNumber, string[] toNumbers, string messageContent, bool isFlash, ref long[] recId, ref byte[] status);
    }

    [ServiceContract(Name = "SendSoap", Namespace = "http://tempuri.org/")]
    public interface SendSoap
    {
        [OperationContract(Action = "http://tempuri.org/GetCredit")]
        double GetCredit(string username, string password);

        [OperationContract(Action = "http://tempuri.org/GetDelivery")]
        int GetDelivery(long recId);
    }
}
