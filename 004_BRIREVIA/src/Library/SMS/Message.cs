/*
 * Sends an SMS body through the service client using the stored username, password and sender. It
 * returns a SendResult that pairs the first message id and status with the recipient's Tag.
 */
using System;
using BRIREVIA.ralviraSMSService;
namespace BRIREVIA.Library.SMS
{
    public sealed class Message
    {
        string _username, _password, _from;
        public Message(string username, string password,string from)
        {
            _username = username;
            _password = password;
            _from = from;
        }

        public SendResult Send(string body, Recipient recipient)
        {
            SendServiceClient client = new SendServiceClient();
            string[] to = null;
            // The recipient number is split on commas, so one Recipient can address several
            // numbers. Only the first id and status are wrapped in the result.
            to=recipient.Number.Split(",".ToCharArray());
            long[] msgid=null;byte[] status=null;
            client.SendSMS(_username, _password, _from, to,body, false, ref msgid, ref status);
            if (msgid!=null && status!=null && msgid.Length>0 && status.Length>0)
                return new SendResult(msgid[0], status[0], recipient.Tag);
            // Returned when the service gives back no ids or no statuses.
            return null;
        }
    }
}
