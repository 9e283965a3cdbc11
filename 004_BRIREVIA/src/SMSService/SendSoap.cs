using System;
using System.CodeDom.Compiler;
using System.ServiceModel;

namespace BRIREVIA.SMSService
{
    [GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [ServiceContractAttribute(ConfigurationName = "SMSService.SendSoap")]
    public interface SendSoap
    {

        [OperationContractAttribute(Action = "http://tempuri.org/SendSimpleSMS", ReplyAction = "*")]
        SendSimpleSMSResponse SendSimpleSMS(SendSimpleSMSRequest request);

        [OperationContractAttribute(Action = "http://tempuri.org/SendSimpleSMS2", ReplyAction = "*")]
        SendSimpleSMS2Response SendSimpleSMS2(SendSimpleSMS2Request request);

        [OperationContractAttribute(Action = "http://tempuri.org/SendSms", ReplyAction = "*")]
        SendSmsResponse SendSms(SendSmsRequest request);

        [OperationContractAttribute(Action = "http://tempuri.org/GetCredit", ReplyAction = "*")]
        GetCreditResponse GetCredit(GetCreditRequest request);

        [OperationContractAttribute(Action = "http://tempuri.org/GetDelivery2", ReplyAction = "*")]
        GetDelivery2Response GetDelivery2(GetDelivery2Request request);

        [OperationContractAttribute(Action = "http://tempuri.org/GetDelivery", ReplyAction = "*")]
        int GetDelivery(long recId);

        [OperationContractAttribute(Action = "http://tempuri.org/GetInboxCount", ReplyAction = "*")]
        GetInboxCountResponse GetInboxCount(GetInboxCountRequest request);

        [OperationContractAttribute(Action = "http://tempuri.org/getMessages", ReplyAction = "*")]
        getMessagesResponse getMessages(getMessagesRequest request);
    }
}
