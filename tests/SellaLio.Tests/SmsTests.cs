/*
 * Exercises the SMS client's Message.Send and Manager.GetCredit and GetStatus against a running
 * provider, reading the provider's sent log to see what actually went out. Send is checked with
 * comma-separated recipients, with a failed login and through the credit it uses up, and GetStatus
 * for each provider state that the provider assigns by destination number.
 */
using System;
using System.IO;
using System.Linq;
using BRIREVIA.Library.SMS;
using Xunit;

namespace SellaLio.Tests
{
    // Runs against the SMS provider stand-in (stubs/SmsService, started by stubs/start-services). Its
    // App.config holds the accounts used here - hospital / hospital-pass (120 a message) and
    // credittest / credit-pass (150 a message) - and the states it gives messages to 93500000NN numbers.
    public class SmsTests
    {
        /// <summary>
        /// The provider writes one tab-separated line per delivered number; field 0 is the record
        /// id, field 3 the number and field 7 the text.
        /// </summary>
        const string SentFile = "/tmp/backend-sms/sent.txt";

        [Fact]
        public void Send_TwoNumbers_SendsBothAndReturnsFirstIdAndStatus()
        {
            string body = "Result ready " + Guid.NewGuid();
            SendResult result = new Message("hospital", "hospital-pass", "3000").Send(body, new Recipient("9120000001,9120000002", "tag"));

            Assert.NotNull(result);
            Assert.Equal(0, result.Status);
            Assert.Equal("tag", result.Tag);
            // Filtering on the Guid-bearing body keeps out lines from other tests and earlier
            // runs.
            var sent = File.ReadAllLines(SentFile).Select(l => l.Split('\t')).Where(f => f[7] == body).ToList();
            Assert.Equal(new[] { "9120000001", "9120000002" }, sent.Select(f => f[3]));
            // Only the first recipient's id comes back in RecId.
            Assert.Equal(result.RecId.ToString(), sent[0][0]);
        }

        [Fact]
        public void Send_WrongPassword_ReturnsNull()
        {
            Assert.Null(new Message("hospital", "wrong", "3000").Send("text", new Recipient("9120000001")));
        }

        [Fact]
        public void GetCredit_AfterSends_IsLowerByTheirCost()
        {
            var manager = new Manager("credittest", "credit-pass");
            var message = new Message("credittest", "credit-pass", "3000");
            double before = manager.GetCredit();

            message.Send("one", new Recipient("9120000003,9120000004"));
            message.Send("two", new Recipient("9120000005"));

            // Three recipients in all, two in the first send and one in the second, at 150 each,
            // so the credit drops by 450.
            Assert.Equal(before - 3 * 150, manager.GetCredit());
        }

        [Theory]
        [InlineData("9350000000", DeliveryStatus.ارسال_شده_به_مخابرات)]
        [InlineData("9120000006", DeliveryStatus.رسیده_به_گوشی)]
        [InlineData("9350000002", DeliveryStatus.نرسیده_به_گوشی)]
        [InlineData("9350000003", DeliveryStatus.خطای_مخابراتی)]
        [InlineData("9350000005", DeliveryStatus.خطای_نامشخص)]
        [InlineData("9350000008", DeliveryStatus.رسیده_به_مخابرات)]
        [InlineData("9350000016", DeliveryStatus.نرسیده_به_مخابرات)]
        public void GetStatus_MapsProviderStateOfSentMessage(string number, DeliveryStatus expected)
        {
            SendResult sent = new Message("hospital", "hospital-pass", "3000").Send("status", new Recipient(number));

            Assert.Equal(expected, new Manager("hospital", "hospital-pass").GetStatus(sent.RecId));
        }

        [Fact]
        public void GetStatus_IdNeverSent_IsUnknown()
        {
            // long.MaxValue is used as an id the provider never issued.
            Assert.Equal(DeliveryStatus.نامشخص, new Manager("hospital", "hospital-pass").GetStatus(long.MaxValue));
        }
    }
}
