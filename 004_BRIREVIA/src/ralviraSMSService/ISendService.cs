using System;
using System.CodeDom.Compiler;
using System.Runtime.Serialization;
using System.ServiceModel;

namespace BRIREVIA.ralviraSMSService
{
    [GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")]
    [ServiceContractAttribute(ConfigurationName = "ralviraSMSService.ISendService")]
    public interface ISendService
    {

        [OperationContractAttribute(Action = "http://tempuri.org/ISendService/SendSMS", ReplyAction = "http://tempuri.org/ISendService/SendSMSResponse")]
        int SendSMS(string userName, string password, string fromNumber, string[] toNumbers, string messageContent, bool isFlash, ref long[] recId, ref byte[] status);

        [OperationContractAttribute(Action = "http://tempuri.org/ISendService/GetCredit", ReplyAction = "http://tempuri.org/ISendService/GetCreditResponse")]
        decimal GetCredit(string userName, string password);

        [OperationContractAttribute(Action = "http://tempuri.org/ISendService/GetDeilvery", ReplyAction = "http://tempuri.org/ISendService/GetDeilveryResponse")]
        int GetDeilvery(string userName, string password, long recId);

        [OperationContractAttribute(Action = "http://tempuri.org/ISendService/GetMessages", ReplyAction = "http://tempuri.org/ISendService/GetMessagesResponse")]
        MessageInfo[] GetMessages(string userName, string password, int messageType, string[] fromNumbers, int index, int count);

        [OperationContractAttribute(Action = "http://tempuri.org/ISendService/GetInboxCount", ReplyAction = "http://tempuri.org/ISendService/GetInboxCountResponse")]
        int GetInboxCount(string userName, string password, bool isRead);

        [OperationContractAttribute(Action = "http://tempuri.org/ISendService/SendBatchSms", ReplyAction = "http://tempuri.org/ISendService/SendBatchSmsResponse")]
        int SendBatchSms(out int batchSmsId, string userName, string password, string fromNumber, string[] toNumbers, string messageContent, bool isFlash);

        [OperationContractAttribute(Action = "http://tempuri.org/ISendService/GetBatchDelivery", ReplyAction = "http://tempuri.org/ISendService/GetBatchDeliveryResponse")]
        int GetBatchDelivery(out string[] numbers, out int[] deliveryStatus, string userName, string password, int batchSmsId);
    }

    [GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0")]
    [DataContractAttribute(Name = "SMSDirectionType", Namespace = "http://schemas.datacontract.org/2004/07/SMSPanel.Domain.Enums")]
    public enum SMSDirectionType
    {
        [EnumMemberAttribute()]
        None = -10,

        [EnumMemberAttribute()]
        In = 1,

        [EnumMemberAttribute()]
        Out = 2,

        [EnumMemberAttribute()]
        Schedule = 3,
    }

    [GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0")]
    [DataContractAttribute(Name = "SMSLang", Namespace = "http://schemas.datacontract.org/2004/07/SMSPanel.Common.Enums")]
    public enum SMSLang
    {
        [EnumMemberAttribute()]
        None = -10,

        [EnumMemberAttribute()]
        FA = 1,

        [EnumMemberAttribute()]
        EN = 2,
    }

    [GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0")]
    [DataContractAttribute(Name = "SMSStatus", Namespace = "http://schemas.datacontract.org/2004/07/SMSPanel.Domain.Enums")]
    public enum SMSStatus
    {
        [EnumMemberAttribute()]
        None = -10,

        [EnumMemberAttribute()]
        Pending = 1,

        [EnumMemberAttribute()]
        Illegal = 2,

        [EnumMemberAttribute()]
        Sending = 3,

        [EnumMemberAttribute()]
        NotApproved = 4,

        [EnumMemberAttribute()]
        Sent = 5,

        [EnumMemberAttribute()]
        Canceled = 6,

        [EnumMemberAttribute()]
        Error = 7,

        [EnumMemberAttribute()]
        NoCredit = 8,

        [EnumMemberAttribute()]
        NotSent = 9,

        [EnumMemberAttribute()]
        WaitForSend = 10,
    }
}
