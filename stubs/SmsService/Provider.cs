// Stand-in for the SMS provider: keeps accounts, credit, sent messages and their delivery states.
// Accounts and states come from App.config; each sent message is appended to the SentFile, which is
// read back at start so message ids, states and spent credit outlive a restart.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.IO;
using System.Linq;
using System.ServiceModel;

namespace SmsService
{
    [ServiceBehavior(InstanceContextMode = InstanceContextMode.Single, ConcurrencyMode = ConcurrencyMode.Multiple)]
    public class Provider : ISendService, SendSoap
    {
        public const int Ok = 0, WrongLogin = 1, NoCredit = 2, UnknownState = 100;

        class Account { public string Password; public double Credit, Price; }

        readonly Dictionary<string, Account> _accounts = new Dictionary<string, Account>();
        readonly Dictionary<long, int> _states = new Dictionary<long, int>();
        readonly string _sentFile = ConfigurationManager.AppSettings["SentFile"];
        long _lastId;

        public Provider()
        {
            var settings = ConfigurationManager.AppSettings;
            foreach (string key in settings.AllKeys.Where(k => k.StartsWith("Account.")))
            {
                string[] v = settings[key].Split(';');
                _accounts[key.Substring(8)] = new Account { Password = v[0], Credit = double.Parse(v[1]), Price = double.Parse(v[2]) };
            }
            Directory.CreateDirectory(Path.GetDirectoryName(_sentFile));
            if (File.Exists(_sentFile))
                foreach (string line in File.ReadAllLines(_sentFile))
                {
                    // id, user, from, to, cost, state, flash, text
                    string[] f = line.Split('\t');
                    long id = long.Parse(f[0]);
                    _states[id] = int.Parse(f[5]);
                    _lastId = Math.Max(_lastId, id);
                    if (_accounts.TryGetValue(f[1], out Account a))
                        a.Credit -= double.Parse(f[4]);
                }
        }

        Account Login(string userName, string password) =>
            userName != null && _accounts.TryGetValue(userName, out Account a) && a.Password == password ? a : null;

        static int StateFor(string number) =>
            int.Parse(ConfigurationManager.AppSettings["State." + number] ?? ConfigurationManager.AppSettings["DefaultState"]);

        /// <summary>
        /// This stub sends nothing to a phone. Each number gets the next id, a state from StateFor,
        /// its Price taken off the credit and a line in the SentFile, unlike the provider, which
        /// delivers the message.
        /// </summary>
        public int SendSMS(string userName, string password, string fromNumber, string[] toNumbers, string messageContent, bool isFlash, ref long[] recId, ref byte[] status)
        {
            recId = new long[0];
            status = new byte[0];
            lock (_accounts)
            {
                Account a = Login(userName, password);
                if (a == null)
                    return WrongLogin;
                toNumbers = toNumbers ?? new string[0];
                if (a.Credit < a.Price * toNumbers.Length)
                    return NoCredit;
                recId = new long[toNumbers.Length];
                status = new byte[toNumbers.Length];
                var lines = new List<string>();
                for (int i = 0; i < toNumbers.Length; i++)
                {
                    recId[i] = ++_lastId;
                    status[i] = Ok;
                    _states[recId[i]] = StateFor(toNumbers[i]);
                    a.Credit -= a.Price;
                    lines.Add(string.Join("\t", recId[i], userName, fromNumber, toNumbers[i], a.Price, _states[recId[i]], isFlash,
                        (messageContent ?? "").Replace("\\", "\\\\").Replace("\t", "\\t").Replace("\r", "\\r").Replace("\n", "\\n")));
                }
                File.AppendAllLines(_sentFile, lines);
                return Ok;
            }
        }

        public double GetCredit(string username, string password)
        {
            lock (_accounts)
                return Login(username, password)?.Credit ?? -WrongLogin;
        }

        public int GetDelivery(long recId)
        {
            lock (_accounts)
                return _states.TryGetValue(recId, out int state) ? state : UnknownState;
        }
    }
}
