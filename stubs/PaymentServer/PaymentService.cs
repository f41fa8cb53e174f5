// Stand-in for the payment server (README: stubs): the bookkeeping of the calls that 001's ClassPPC makes.
// Users (the Admin and the stations' cashiers) with passwords that expire, card sales captured with a
// TROUTD and an authorization code, voids and tips on them, and per client and payment type a batch
// report and a host close of the captured, unsettled transactions since a date. No card host is
// reached: a sale with a valid card number that has not expired is captured. Every call and its answer
// is one line of the journal file.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.ServiceModel;
using System.Text.RegularExpressions;
using Ixdara.PAYwarePC.Server;
using Ixdara.PAYwarePC.Util;

namespace PaymentServer
{
    [ServiceBehavior(InstanceContextMode = InstanceContextMode.Single, ConcurrencyMode = ConcurrencyMode.Single, IncludeExceptionDetailInFaults = true)]
    public partial class PaymentService : IPAYwarePCServiceEndpoint
    {
        class User
        {
            public string Name, Password, Role;
            public long ClientId;
            public DateTime Expires;
        }

        class Sale
        {
            public int Troutd;
            public long ClientId;
            public PaymentType Type;
            public string Media, Account, AuthCode, State;
            public decimal Amount, Tip;
            public DateTime Time;
            public bool Settled;
        }

        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        readonly string journal;
        readonly int expiryDays;
        readonly Dictionary<string, User> users = new Dictionary<string, User>(StringComparer.OrdinalIgnoreCase);
        readonly List<Sale> sales = new List<Sale>();
        readonly Dictionary<string, int> batchNumbers = new Dictionary<string, int>();
        readonly Random random = new Random();

        public PaymentService(string journal, int expiryDays)
        {
            this.journal = journal;
            this.expiryDays = expiryDays;
        }

        public void AddUser(string name, string password, string role, long clientId, DateTime expires)
        {
            users[name] = new User { Name = name, Password = password, Role = role, ClientId = clientId, Expires = expires.Date };
        }

        User Authenticate(string name, string password)
        {
            return name != null && users.TryGetValue(name, out User u) && u.Password == password ? u : null;
        }

        static bool Expired(User u)
        {
            return DateTime.Today > u.Expires;
        }

        public SystemResponse ProcessSystemCommand(SystemTransaction systemRequest)
        {
            var r = new SystemResponse();
            User u = Authenticate(systemRequest.USER_ID, systemRequest.USER_PW);
            User target = systemRequest.TARGET_USER == null ? u : users.TryGetValue(systemRequest.TARGET_USER, out User t) ? t : null;
            switch (systemRequest.COMMAND)
            {
                case SystemCommand.PW_EXP:
                    r.RESPONSE_TEXT = u == null || target == null ? "INVALID USER_ID OR PASSWORD"
                        : Expired(target) ? "PASSWORD EXPIRED" : target.Expires.ToString("MMddyy", Inv);
                    break;
                case SystemCommand.ADD_USER:
                    if (u == null || Expired(u))
                    {
                        r.RESPONSE_TEXT = u == null ? "INVALID USER_ID OR PASSWORD" : "PASSWORD EXPIRED";
                        break;
                    }
                    var texts = new List<string>();
                    foreach (string cashier in new[] { systemRequest.ADD_CASHIER_1, systemRequest.ADD_CASHIER_2, systemRequest.ADD_CASHIER_3, systemRequest.ADD_CASHIER_4, systemRequest.ADD_CASHIER_5 })
                    {
                        if (cashier != null)
                        {
                            texts.Add(AddCashier(cashier, systemRequest.CLIENT_ID));
                        }
                    }
                    r.RESPONSE_TEXT = texts.Count == 0 ? "NO CASHIER GIVEN" : string.Join("; ", texts);
                    break;
                case SystemCommand.CHANGE_PW:
                    if (u == null || target == null || (target != u && u.Role != "Administrator"))
                    {
                        r.RESPONSE_TEXT = "INVALID USER_ID OR PASSWORD";
                    }
                    else if (string.IsNullOrEmpty(systemRequest.NEW_USER_PW) || systemRequest.NEW_USER_PW != systemRequest.NEW_CON_USER_PW)
                    {
                        r.RESPONSE_TEXT = "NEW PASSWORDS DO NOT MATCH";
                    }
                    else
                    {
                        target.Password = systemRequest.NEW_USER_PW;
                        target.Expires = DateTime.Today.AddDays(expiryDays);
                        r.RESPONSE_TEXT = "PASSWORD CHANGED";
                    }
                    break;
                default:
                    Journal("ProcessSystemCommand", systemRequest, "NotSupportedException");
                    throw new NotSupportedException("System command " + systemRequest.COMMAND + " is not supported by this stand-in.");
            }
            r.RESULT = "OK";
            r.TERMINATION_STATUS = ResponseTerminationStatus.SUCCESS;
            Journal("ProcessSystemCommand", systemRequest, Describe(r));
            return r;
        }

        /// <summary>One cashier of ADD_CASHIER_n: "USER_TYPE t CASHIER_NAME n PASSWORD p ROLE r QUESTION q ANSWER a".</summary>
        string AddCashier(string spec, string clientId)
        {
            Match m = Regex.Match(spec, @"CASHIER_NAME (?<name>\S+) PASSWORD (?<pw>\S+) ROLE (?<role>\S+)");
            if (!m.Success)
            {
                return "1 INVALID CASHIER " + spec;
            }
            string name = m.Groups["name"].Value;
            if (users.ContainsKey(name))
            {
                return "6 CASHIER " + name + " EXISTS";
            }
            long.TryParse(clientId, out long client);
            AddUser(name, m.Groups["pw"].Value, m.Groups["role"].Value, client, DateTime.Today.AddDays(expiryDays));
            return "0 CASHIER " + name + " ADDED";
        }

        public BatchResponse ProcessBatch(BatchTransaction batch)
        {
            if (batch.COMMAND != BatchCommand.INQUIRY && batch.COMMAND != BatchCommand.CLOSE)
            {
                Journal("ProcessBatch", batch, "NotSupportedException");
                throw new NotSupportedException("Batch command " + batch.COMMAND + " is not supported by this stand-in.");
            }
            var r = new BatchResponse();
            User u = Authenticate(batch.USER_ID, batch.USER_PW);
            if (u == null || Expired(u))
            {
                r.RESULT = "FAILED";
                r.RESPONSE_TEXT = u == null ? "INVALID USER_ID OR PASSWORD" : "PASSWORD EXPIRED";
                r.TERMINATION_STATUS = ResponseTerminationStatus.NOT_PROCESSED;
                Journal("ProcessBatch", batch, Describe(r));
                return r;
            }
            DateTime since = batch.START_TRANS_DATE == null ? DateTime.MinValue : DateTime.ParseExact(batch.START_TRANS_DATE, "yyyy.MM.dd", Inv);
            List<Sale> open = sales.Where(s => s.ClientId == batch.CLIENT_ID && s.Type == batch.PAYMENT_TYPE && !s.Settled && s.Time >= since).ToList();
            List<Sale> captured = open.Where(s => s.State == "CAPTURED").ToList();
            string key = batch.CLIENT_ID + "/" + batch.PAYMENT_TYPE;
            batchNumbers.TryGetValue(key, out int number);
            r.BATCH_NUM = (number + 1).ToString(Inv);
            r.SALES_COUNT = captured.Count.ToString(Inv);
            r.SALES_AMOUNT = captured.Sum(s => s.Amount + s.Tip).ToString("F2", Inv);
            r.BT_TRANS_COUNT = open.Count.ToString(Inv);
            if (batch.COMMAND == BatchCommand.CLOSE)
            {
                open.ForEach(s => s.Settled = true);
                batchNumbers[key] = number + 1;
                r.RESULT = "SETTLED";
                r.BT_CLOSE_DATE_TIME = DateTime.Now.ToString("yyyy.MM.dd HH:mm:ss", Inv);
            }
            else
            {
                r.RESULT = "OK";
            }
            r.RESPONSE_TEXT = batch.PAYMENT_TYPE + " " + (batch.COMMAND == BatchCommand.CLOSE ? "HOST CLOSE" : "BATCH REPORT");
            r.TERMINATION_STATUS = ResponseTerminationStatus.SUCCESS;
            Journal("ProcessBatch", batch, Describe(r));
            return r;
        }

        public PaymentResponse ProcessTransaction(PaymentTransaction tx, TransactionPriority priority)
        {
            var r = new PaymentResponse();
            User u = Authenticate(tx.USER_ID, tx.USER_PW);
            Sale sale = sales.FirstOrDefault(s => s.Troutd == tx.TROUTD && s.ClientId == tx.CLIENT_ID);
            if (u == null || Expired(u))
            {
                Fail(r, u == null ? "INVALID USER_ID OR PASSWORD" : "PASSWORD EXPIRED");
            }
            else if (tx.COMMAND == TransactionCommand.SALE)
            {
                Sell(tx, r);
            }
            else if (tx.COMMAND == TransactionCommand.VOID || tx.COMMAND == TransactionCommand.ADD_TIP)
            {
                if (sale == null || sale.Settled || sale.State != "CAPTURED")
                {
                    Fail(r, sale == null ? "TROUTD NOT FOUND" : sale.Settled ? "TRANSACTION SETTLED" : "TRANSACTION " + sale.State);
                }
                else if (tx.COMMAND == TransactionCommand.VOID)
                {
                    sale.State = "VOIDED";
                    r.RESULT = "VOIDED";
                }
                else
                {
                    sale.Tip = tx.TIP_AMOUNT;
                    r.RESULT = "TIP MODIFIED";
                    r.TIP_AMOUNT = tx.TIP_AMOUNT;
                }
                if (r.RESULT != "FAILED")
                {
                    r.TROUTD = sale.Troutd;
                    r.AUTH_CODE = sale.AuthCode;
                    r.PAYMENT_MEDIA = sale.Media;
                    r.RESPONSE_TEXT = r.RESULT;
                    r.TERMINATION_STATUS = ResponseTerminationStatus.SUCCESS;
                }
            }
            else
            {
                Journal("ProcessTransaction", tx, "NotSupportedException");
                throw new NotSupportedException("Transaction command " + tx.COMMAND + " is not supported by this stand-in.");
            }
            Journal("ProcessTransaction", tx, Describe(r));
            return r;
        }

        void Sell(PaymentTransaction tx, PaymentResponse r)
        {
            string account = tx.ACCT_NUM, expiry = null;
            if (!string.IsNullOrEmpty(tx.TRACK_DATA))
            {
                var parser = new TrackParser();
                parser.ParseTracks(tx.TRACK_DATA, null);
                account = parser.HasTrack2 ? parser.Track2Card : parser.Track1Card;
                expiry = parser.HasTrack2 ? parser.Track2Expiry : parser.Track1Expiry;
            }
            else if (tx.EXP_YEAR != null && tx.EXP_MONTH != null)
            {
                string year = tx.EXP_YEAR.PadLeft(2, '0');
                expiry = year.Substring(year.Length - 2) + tx.EXP_MONTH.PadLeft(2, '0');
            }
            if (string.IsNullOrEmpty(account) || !Regex.IsMatch(account, @"^\d{12,19}$") || tx.TRANS_AMOUNT <= 0)
            {
                Fail(r, tx.TRANS_AMOUNT <= 0 ? "INVALID AMOUNT" : "INVALID ACCOUNT NUMBER");
                return;
            }
            r.TERMINATION_STATUS = ResponseTerminationStatus.SUCCESS;
            if (!Luhn(account) || expiry == null || !DateTime.TryParseExact(expiry, "yyMM", Inv, DateTimeStyles.None, out DateTime exp)
                || exp.AddMonths(1) <= DateTime.Today)
            {
                r.RESULT = "DECLINED";
                r.RESPONSE_TEXT = Luhn(account) ? "EXPIRED CARD" : "INVALID ACCOUNT NUMBER";
                return;
            }
            var sale = new Sale
            {
                Troutd = sales.Count + 1, ClientId = tx.CLIENT_ID, Type = tx.PAYMENT_TYPE, Media = Media(account),
                Account = account.Substring(account.Length - 4), AuthCode = random.Next(100000, 1000000).ToString(Inv),
                State = "CAPTURED", Amount = tx.TRANS_AMOUNT, Time = DateTime.Now
            };
            sales.Add(sale);
            r.RESULT = "CAPTURED";
            r.RESPONSE_TEXT = "APPROVAL " + sale.AuthCode;
            r.TROUTD = sale.Troutd;
            r.AUTH_CODE = sale.AuthCode;
            r.PAYMENT_MEDIA = sale.Media;
            r.AUTH_AMOUNT = sale.Amount;
            r.TRANS_AMOUNT = sale.Amount;
            r.ACCT_NUM = new string('*', account.Length - 4) + sale.Account;
            r.REFERENCE = tx.INVOICE;
            r.TRANS_DATE = sale.Time.ToString("yyyy.MM.dd", Inv);
            r.TRANS_TIME = sale.Time.ToString("HH:mm:ss", Inv);
        }

        static void Fail(PaymentResponse r, string text)
        {
            r.RESULT = "FAILED";
            r.RESPONSE_TEXT = text;
            r.TERMINATION_STATUS = ResponseTerminationStatus.NOT_PROCESSED;
        }

        static bool Luhn(string number)
        {
            int sum = 0;
            for (int i = 0; i < number.Length; i++)
            {
                int d = number[number.Length - 1 - i] - '0';
                sum += i % 2 == 1 ? (d * 2 > 9 ? d * 2 - 9 : d * 2) : d;
            }
            return sum % 10 == 0;
        }

        /// <summary>The card brand by the number's leading digits, named as 004's PaymentMedia.</summary>
        static string Media(string account)
        {
            PaymentMedia media = account.StartsWith("4") ? PaymentMedia.VISA
                : Regex.IsMatch(account, "^(5[1-5]|2[2-7])") ? PaymentMedia.MASTER_CARD
                : Regex.IsMatch(account, "^3[47]") ? PaymentMedia.AMEX
                : Regex.IsMatch(account, "^3(0[0-5]|[68])") ? PaymentMedia.DINER_CLUB
                : account.StartsWith("35") ? PaymentMedia.JAL_JCB
                : account.StartsWith("6") ? PaymentMedia.DISCOVER : PaymentMedia.PRIVATE_LABEL;
            return media.ToString();
        }

        /// <summary>One journal line: time, operation, what the caller set, and the answer.</summary>
        void Journal(string operation, object request, string answer)
        {
            File.AppendAllText(journal, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", Inv) + " " + operation + " " + Describe(request) + " -> " + answer + Environment.NewLine);
        }

        /// <summary>The simple members that are set, as NAME=value.</summary>
        static string Describe(object o)
        {
            var parts = new List<string>();
            foreach (var p in o.GetType().GetProperties())
            {
                Type t = p.PropertyType;
                if (p.GetIndexParameters().Length > 0 || p.Name.EndsWith("Specified") || !(t.IsPrimitive || t.IsEnum || t == typeof(string) || t == typeof(decimal)))
                {
                    continue;
                }
                object v = p.GetValue(o);
                var specified = o.GetType().GetProperty(p.Name + "Specified");
                bool set = specified != null ? (bool)specified.GetValue(o) : v != null && !v.Equals(t.IsValueType ? Activator.CreateInstance(t) : null);
                if (set && v != null)
                {
                    parts.Add(p.Name + "=" + Convert.ToString(v, Inv));
                }
            }
            return string.Join(" ", parts);
        }
    }
}
