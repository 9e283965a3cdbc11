/*
 * Queries an SMS web service for the account credit and for the delivery status of a sent message.
 * Each call creates its own SOAP client and closes it once the service call returns.
 */
using BRIREVIA.SMSService;

namespace BRIREVIA.Library.SMS
{
    public sealed class Manager
    {
        string _username, _password;
        public Manager(string username, string password) {
            _username = username;
            _password = password;
        }
        /// <summary>
        /// Opens a new service client on each call and closes it after the call.
        /// </summary>
        public double GetCredit()
        {
            double credit = 0;
            SendSoapClient client = new SendSoapClient();
            credit=client.GetCredit(_username, _password);
            client.Close();
            return credit;

        }
        /// <summary>
        /// Unlike GetCredit, this passes only the record id, with no credentials.
        /// </summary>
        public DeliveryStatus GetStatus(long recId)
        {
            SendSoapClient client = new SendSoapClient();
            int code=client.GetDelivery(recId);
            // The client is closed before the switch, because only the returned code is needed
            // from here on.
            client.Close();
            // Each listed code maps to its own DeliveryStatus member; any code not listed, such as
            // 4, falls through to the same member as 100.
            switch (code)
            {
                case 0:
                    return DeliveryStatus.ارسال_شده_به_مخابرات;
                case 1:
                    return DeliveryStatus.رسیده_به_گوشی;
                case 2:
                    return DeliveryStatus.نرسیده_به_گوشی;
                case 3:
                    return DeliveryStatus.خطای_مخابراتی;
                case 5:
                    return DeliveryStatus.خطای_نامشخص;
                case 8:
                    return DeliveryStatus.رسیده_به_مخابرات;
                case 16:
                    return DeliveryStatus.نرسیده_به_مخابرات;
                case 100:
                    return DeliveryStatus.نامشخص;
            }
            return DeliveryStatus.نامشخص;
        }
    }
}
