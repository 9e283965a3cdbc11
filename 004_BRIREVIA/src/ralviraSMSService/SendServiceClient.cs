using System.CodeDom.Compiler;
using System.Diagnostics;
using System.ServiceModel;

namespace BRIREVIA.ralviraSMSService
{
    [GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")]
    [DebuggerStepThroughAttribute()]
    public partial class SendServiceClient : ClientBase<ISendService>, ISendService
    {

        public SendServiceClient()
        {
        }

        public SendServiceClient(string endpointConfigurationName) :
                base(endpointConfigurationName)
        {
        }

        public SendServiceClient(string endpointConfigurationName, string remoteAddress) :
                base(endpointConfigurationName, remoteAddress)
        {
        }

        public SendServiceClient(string endpointConfigurationName, EndpointAddress remoteAddress) :
                base(endpointConfigurationName, remoteAddress)
        {
        }

        public SendServiceClient(System.ServiceModel.Channels.Binding binding, EndpointAddress remoteAddress) :
                base(binding, remoteAddress)
        {
        }

        public int SendSMS(string userName, string password, string fromNumber, string[] toNumbers, string messageContent, bool isFlash, ref long[] recId, ref byte[] status)
        {
            return base.Channel.SendSMS(userName, password, fromNumber, toNumbers, messageContent, isFlash, ref recId, ref status);
        }

        public decimal GetCredit(string userName, string password)
        {
            return base.Channel.GetCredit(userName, password);
        }

        public int GetDeilvery(string userName, string password, long recId)
        {
            return base.Channel.GetDeilvery(userName, password, recId);
        }

        public MessageInfo[] GetMessages(string userName, string password, int messageType, string[] fromNumbers, int index, int count)
        {
            return base.Channel.GetMessages(userName, password, messageType, fromNumbers, index, count);
        }

        public int GetInboxCount(string userName, string password, bool isRead)
        {
            return base.Channel.GetInboxCount(userName, password, isRead);
        }

        public int SendBatchSms(out int batchSmsId, string userName, string password, string fromNumber, string[] toNumbers, string messageContent, bool isFlash)
        {
            return base.Channel.SendBatchSms(out batchSmsId, userName, password, fromNumber, toNumbers, messageContent, isFlash);
        }

        public int GetBatchDelivery(out string[] numbers, out int[] deliveryStatus, string userName, string password, int batchSmsId)
        {
            return base.Channel.GetBatchDelivery(out numbers, out deliveryStatus, userName, password, batchSmsId);
        }
    }
}
