/*
 * Drives a payment server over a certificate-secured net.tcp channel. It starts the server's two
 * Windows services, manages station and Admin passwords, runs card sales, voids and tips, and
 * settles batches. All state is static and shared: one channel in client, one system request/reply
 * pair for the password calls, and one payment request/reply pair. A sale fills that pair, and
 * SendDuplicate, InsertBatch, InsertPayment and the Get accessors read it afterwards. Password
 * calls rebuild the channel through Initialize, while payment and settlement calls reuse it
 * through GetClient, so Initialize or InitializeConnection must run before the first of those.
 * Failures are shown in message boxes rather than thrown, and results are written to tblBATCH and
 * tblPAYMENT.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Ixdara.PAYwarePC.Server;
using System.ServiceModel;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.ServiceModel.Channels;
using System.ServiceProcess;
using System.Net;
using System.Net.Sockets;
using System.Runtime.Remoting;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;
using System.Text.RegularExpressions;
using System.Threading;
using FormStart = GALNOTIA.FormSignOff;

namespace GALNOTIA
{
    /// <summary>
    /// Nothing here locks, and every sale, void and password call writes the same static fields, so
    /// calls must not overlap.
    /// </summary>
    static class ClassPPC
    {
        /// <summary>
        /// System-command request and reply; Initialize replaces both before each password
        /// operation.
        /// </summary>
        private static Ixdara.PAYwarePC.Server.SystemTransaction txs;
        private static Ixdara.PAYwarePC.Server.SystemResponse responses;
        /// <summary>
        /// The shared channel. It is null until InitializeConnection runs, and each later run
        /// aborts and replaces it.
        /// </summary>
        private static Ixdara.PAYwarePC.Server.IPAYwarePCServiceEndpoint client = null;

        /// <summary>
        /// Controllers for the server service and the modem service, created anew by each
        /// StartPPCServices call.
        /// </summary>
        private static ServiceController sc_server_service;
        private static ServiceController sc_modem_service;

        /// <summary>
        /// One subject name serves three roles: the client certificate looked up in
        /// LocalMachine\My, the name handed to the server-certificate validator, and the fallback
        /// DNS identity.
        /// </summary>
        private const string PPC_CERT_NAME = "PPCSignedByCA2";
        private const string PPC_CERT_CN = "PPCSignedByCA2";
        private const string PPC_DNS_IDENTITY = "PPCSignedByCA2";
        /// <summary>
        /// Matches dotted-quad IPv4 text whose octets are 0 to 255 without leading zeros and whose
        /// first octet is 1 to 255. Text with a first octet of 0, zero-padded octets, or IPv6 text
        /// does not match.
        /// </summary>
        private const string IP_MATCH_EXPRESSION =
            @"^([1-9]|[1-9][0-9]|1[0-9][0-9]|2[0-4][0-9]|25[0-5])(\.([0-9]|[1-9][0-9]|1[0-9][0-9]|2[0-4][0-9]|25[0-5])){3}$";

        /// <summary>
        /// The last password CreateStrongPassword made; it is null until the first one is made.
        /// </summary>
        private static string StrongPassword = null;

        /// <summary>
        /// SQL text, overwritten by each database step.
        /// </summary>
        private static string myString;

        /// <summary>
        /// The current payment request and reply. Process and ProcessAtm fill them, and
        /// VoidTransaction and AddTip replace them too, so after an ATM partial capture they hold
        /// the void's request and reply.
        /// </summary>
        private static Ixdara.PAYwarePC.Server.PaymentTransaction tx;
        private static Ixdara.PAYwarePC.Server.PaymentResponse response;
        /// <summary>
        /// Set by each sale call and written into tblPAYMENT.
        /// </summary>
        private static int GROUP_ID;
        private static int CHECK_NUMBER;
        /// <summary>
        /// Last four digits passed to the latest sale; GetAccount and both inserts read it.
        /// </summary>
        private static string ACCT_NUM_FOUR;
        private static string TABLE_NUMBER = "";

        /// <summary>
        /// Amount of the last capture. It keeps its previous value when a sale is declined or
        /// fails.
        /// </summary>
        private static decimal paidAmount = 0;

        /// <summary>
        /// Starts each of the two services that is Stopped, then polls while it is StartPending, up
        /// to five times. Server polls are 10 seconds apart (at most 50 s), modem polls 1 second
        /// apart. Services in other states, such as Paused, are left alone. Returns how many of the
        /// two end up Running, 0 to 2. An exception, such as a missing service, shows a message and
        /// returns the count reached, usually 0.
        /// </summary>
        public static int StartPPCServices()
        {
            int countTrial;
            int countRunning = 0;

            try
            {
                sc_server_service = new ServiceController("PAYware PC Server Service");
                sc_modem_service = new ServiceController("PAYware PC Modem Communication Service");

                // Both statuses are read once here. The loops re-read with Refresh because
                // ServiceController caches Status until it is refreshed.
                ServiceControllerStatus status = sc_server_service.Status;
                ServiceControllerStatus targetStatus = sc_modem_service.Status;

                switch (status)
                {
                    case ServiceControllerStatus.StartPending:
                        countTrial = 0;
                        while ((sc_server_service.Status == ServiceControllerStatus.StartPending) && (countTrial < 5))
                        {
                            Thread.Sleep(10000);
                            countTrial++;
                            sc_server_service.Refresh();
                        }
                        break;
                    case ServiceControllerStatus.Stopped:
                        countTrial = 0;
                        // Start only sends the request; the service then passes through
                        // StartPending, which the loop waits out.
                        sc_server_service.Start();
                        while ((sc_server_service.Status == ServiceControllerStatus.StartPending) && (countTrial < 5))
                        {
                            Thread.Sleep(10000);
                            countTrial++;
                            sc_server_service.Refresh();
                        }
                        break;
                }
                switch (targetStatus)
                {
                    case ServiceControllerStatus.StartPending:
                        countTrial = 0;
                        while ((sc_modem_service.Status == ServiceControllerStatus.StartPending) && (countTrial < 5))
                        {
                            Thread.Sleep(1000);
                            countTrial++;
                            sc_modem_service.Refresh();
                        }
                        break;
                    case ServiceControllerStatus.Stopped:
                        countTrial = 0;
                        sc_modem_service.Start();
                        while ((sc_modem_service.Status == ServiceControllerStatus.StartPending) && (countTrial < 5))
                        {
                            Thread.Sleep(1000);
                            countTrial++;
                            sc_modem_service.Refresh();
                        }
                        break;
                }

                // Refreshed again so the count reflects the state after the waits, including
                // services that were already running and matched neither case.
                sc_server_service.Refresh();
                sc_modem_service.Refresh();

                if (sc_server_service.Status == ServiceControllerStatus.Running)
                {
                    countRunning++;
                }
                if (sc_modem_service.Status == ServiceControllerStatus.Running)
                {
                    countRunning++;
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Start PAYware PC Services", MessageBoxButtons.OK);
            }

            return countRunning;
        }

        /// <summary>
        /// Gives each system command a fresh request and reply, so fields an earlier command set,
        /// such as TARGET_USER or NEW_USER_PW, are not resent. It also rebuilds the channel.
        /// </summary>
        public static void Initialize()
        {
            txs = new Ixdara.PAYwarePC.Server.SystemTransaction();
            responses = new Ixdara.PAYwarePC.Server.SystemResponse();
            InitializeConnection();
        }

        /// <summary>
        /// Returns the shared channel and rebuilds it when it is Closed or Faulted. Initialize or
        /// InitializeConnection must have run first, because a null client throws here.
        /// </summary>
        public static IPAYwarePCServiceEndpoint GetClient()
        {
            // The cast works both for a real channel and for the UnconnectedChannel proxy, which
            // reports Closed.
            if (((IClientChannel)client).State == CommunicationState.Closed || ((IClientChannel)client).State == CommunicationState.Faulted)
            {
                InitializeConnection();
            }

            return client;
        }

        /// <summary>
        /// Builds the channel from the PAYWARE_END_POINT setting. It uses transport security over
        /// net.tcp with signing and encryption, a client certificate from LocalMachine\My, and a
        /// custom check of the server certificate. If the address names localhost or the loopback
        /// address, that part is rewritten to an IPv4 address of this host found through DNS. The
        /// expected server identity is the first matching local certificate, or the DNS name when
        /// none is found.
        /// </summary>
        public static void InitializeConnection()
        {
            string url = DBClass.getConfig("PAYWARE_END_POINT");

            NetTcpBinding cBinding = new NetTcpBinding(SecurityMode.Transport);
            cBinding.Security.Transport.ProtectionLevel = System.Net.Security.ProtectionLevel.EncryptAndSign;
            cBinding.Security.Transport.ClientCredentialType = TcpClientCredentialType.Certificate;
            EndpointIdentity epi = EndpointIdentity.CreateDnsIdentity(PPC_DNS_IDENTITY);
            X509Certificate2 pcert = new X509Certificate2();
            X509Store store = new X509Store(StoreName.My, StoreLocation.LocalMachine);
            store.Open(OpenFlags.ReadOnly);
            X509Certificate2Collection certs = new X509Certificate2Collection();
            certs = store.Certificates.Find(X509FindType.FindBySubjectName, PPC_CERT_CN, false);
            EndpointIdentity epicertident = null;

            // With several certificates under the subject name, the first returned becomes the
            // identity; with none, the DNS identity is used below.
            if (certs.Count > 0)
            {
                epicertident = EndpointIdentity.CreateX509CertificateIdentity(certs[0]);
            }

            string hostName = Dns.GetHostName();
            string ipAddr = null;
            bool IsMatch = false;
            int current_Ip;
            // Walks the host's DNS address list and keeps the first entry the IPv4 pattern
            // accepts; IPv6 entries never match. With no match, ipAddr stays null and the URL is
            // used unchanged.
            for (current_Ip = 0; current_Ip < Dns.GetHostEntry(hostName).AddressList.GetLength(0) - 1; current_Ip++)
            {
                String s = null;
                s = Dns.GetHostEntry(hostName).AddressList[current_Ip].ToString();
                IsMatch = Regex.IsMatch(s, IP_MATCH_EXPRESSION);
                if (IsMatch == true)
                {
                    ipAddr = s;
                    break;
                }
            }//for

            if (ipAddr != null)
            {
                // The name test ignores case, so localhost and LOCALHOST both qualify; a URL with
                // neither form is left as it is.
                if (url.ToUpper().Contains("LOCALHOST"))
                {
                    // Only the host is replaced, whatever its case; the scheme and path keep theirs.
                    url = Regex.Replace(url, "LOCALHOST", ipAddr, RegexOptions.IgnoreCase);
                }
                else if (url.ToUpper().Contains("127.0.0.1"))
                {
                    // String.Replace swaps every occurrence of the loopback text while the scheme,
                    // port and path stay as they were.
                    url = url.Replace("127.0.0.1", ipAddr);
                }
            }

            EndpointAddress epAdd;
            // The identity given here is what the server's credentials are checked against when
            // the channel connects.
            if (epicertident != null)
            {
                epAdd = new EndpointAddress(new Uri(url), epicertident);
            }
            else
            {
                epAdd = new EndpointAddress(new Uri(url), epi);
            }

            ChannelFactory<IPAYwarePCServiceEndpoint> channelFactory = new ChannelFactory<IPAYwarePCServiceEndpoint>(cBinding, epAdd);

            //client certificate
            channelFactory.Credentials.ClientCertificate.SetCertificate(StoreLocation.LocalMachine, StoreName.My, X509FindType.FindBySubjectName, PPC_CERT_CN);
            // Trust in the server certificate is decided by CustomCertificateValidator, built with
            // the expected certificate name, instead of the default chain check.
            channelFactory.Credentials.ServiceCertificate.Authentication.CertificateValidationMode = System.ServiceModel.Security.X509CertificateValidationMode.Custom;
            channelFactory.Credentials.ServiceCertificate.Authentication.CustomCertificateValidator = new CustomCertificateValidator(PPC_CERT_NAME);

            // The two size limits are kept equal because buffered transfer needs them to match.
            // The unbounded send and receive timeouts leave the per-call limit to the
            // OperationTimeout set at the end.
            cBinding.MaxBufferSize = Int32.MaxValue - 1;
            cBinding.MaxReceivedMessageSize = cBinding.MaxBufferSize;
            cBinding.SendTimeout = TimeSpan.MaxValue;
            cBinding.ReceiveTimeout = TimeSpan.MaxValue;

            // Mono's net.tcp host serves no new connection while one it accepted has sent nothing,
            // so the channel this one replaces is closed first.
            if (client != null)
            {
                ((IClientChannel)client).Abort();
            }
            try
            {
                client = channelFactory.CreateChannel();
            }
            catch (SocketException e)
            {
                // Mono's channel connects as it is made, .NET's at its first call: with the payment
                // server down, each call on the channel that takes its place throws the failure there.
                client = (IPAYwarePCServiceEndpoint)new UnconnectedChannel(e).GetTransparentProxy();
            }
            // Mono's net.tcp channel factory opens a TransactionScope that it never closes; the
            // ambient transaction it leaves would make every later SqlConnection ask for DTC.
            System.Transactions.Transaction.Current = null;

            ((IContextChannel)client).OperationTimeout = new TimeSpan(0, 30, 0);
        }

        /// <summary>
        /// The channel whose connection failed: every call of IPAYwarePCServiceEndpoint throws that
        /// failure, and the channel's own members (Abort, OperationTimeout) do nothing. Its State is
        /// Closed, so GetClient makes a new channel at the next call, which reaches the server once
        /// it is up, as .NET's channel made while the server was down does.
        /// </summary>
        private class UnconnectedChannel : RealProxy, IRemotingTypeInfo
        {
            /// <summary>
            /// The exception CreateChannel threw; it is returned for every service call.
            /// </summary>
            private readonly Exception failure;

            /// <summary>
            /// The base constructor fixes the proxied type, so GetTransparentProxy yields an object
            /// that can be cast to the endpoint interface.
            /// </summary>
            public UnconnectedChannel(Exception failure) : base(typeof(IPAYwarePCServiceEndpoint))
            {
                this.failure = failure;
            }

            /// <summary>
            /// Required by IRemotingTypeInfo; nothing here reads it.
            /// </summary>
            public string TypeName { get; set; }

            /// <summary>
            /// Answering true to every cast lets the proxy also be cast to IClientChannel and
            /// IContextChannel, as GetClient and InitializeConnection do. Without it, those casts
            /// would throw InvalidCastException.
            /// </summary>
            public bool CanCastTo(Type fromType, object o)
            {
                return true;
            }

            public override IMessage Invoke(IMessage msg)
            {
                // Every call on the proxy arrives here as a message. A ReturnMessage carrying an
                // exception makes the remoting layer rethrow that exception in the caller.
                IMethodCallMessage call = (IMethodCallMessage)msg;
                if (call.MethodBase.DeclaringType == typeof(IPAYwarePCServiceEndpoint))
                {
                    return new ReturnMessage(failure, call);
                }
                // The State getter, get_State, reports Closed. Every other channel member gets a
                // null return value and no effect.
                return new ReturnMessage(call.MethodName == "get_State" ? (object)CommunicationState.Closed : null, null, 0, call.LogicalCallContext, call);
            }
        }

        /// <summary>
        /// Adds this machine as a Manager cashier, logging in as Admin with the configured password
        /// and giving the new user a fresh random password. A reply starting with 0 is success. A
        /// reply starting with 6 is handled by ChangePassword on the machine user, which logs in
        /// with the station's stored PPC_USER_PW. Afterwards, GetStrongPassword holds the password
        /// from whichever step ran last, even when the result is false.
        /// </summary>
        public static bool CreatePPCUserAndPasswordForStation(String clientId)
        {
            bool result = false;
            ClassPPC.Initialize();
            try
            {
                // Generated before the request so that the ADD_CASHIER_1 text and
                // GetStrongPassword return the same value.
                CreateStrongPassword();
                txs.FUNCTION_TYPE = FunctionType.SYSTEM;
                txs.COMMAND = SystemCommand.ADD_USER;
                txs.CLIENT_ID = clientId;
                txs.USER_ID = "Admin";
                txs.USER_PW = DBClass.getConfig("PAYWARE_ADMIN_PASS");
                // USER_TYPE, CASHIER_NAME, PASSWORD, ROLE, QUESTION and ANSWER travel as
                // keyword/value pairs in one string. The machine name becomes the cashier name,
                // which ChangePassword and the payment calls later send as USER_ID.
                txs.ADD_CASHIER_1 = "USER_TYPE PAYWARE CASHIER_NAME " + Environment.MachineName + " PASSWORD " + GetStrongPassword() + " ROLE Manager " +
                                    "QUESTION What is the name of POS system? " + "ANSWER rxpos";

                responses = client.ProcessSystemCommand(txs);

                // An empty reply text makes Substring throw; the catch shows it and the result
                // stays false.
                if (responses.RESPONSE_TEXT.Substring(0, 1).Equals("0"))
                {
                    result = true;
                }
                else if (responses.RESPONSE_TEXT.Substring(0, 1).Equals("6"))
                {
                    if (ClassPPC.ChangePassword(Environment.MachineName))
                    {
                        result = true;
                    }
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Create PAYware User", MessageBoxButtons.OK);
            }

            return result;
        }

        /// <summary>
        /// Builds a 15-character password: four digits, one uppercase letter, five lowercase
        /// letters, one symbol and four more digits. NextRandom's upper bound is exclusive. So 1000
        /// to 9999 gives 1000 to 9998, 65 to 90 gives 'A' to 'Y', 97 to 122 gives 'a' to 'y', and
        /// 35 to 38 gives '#', '$' or '%'.
        /// </summary>
        private static void CreateStrongPassword()
        {
            using (RandomNumberGenerator randN = RandomNumberGenerator.Create())
            {
                StrongPassword = NextRandom(randN, 1000, 9999).ToString() + (char)NextRandom(randN, 65, 90) + (char)NextRandom(randN, 97, 122) +
                                 (char)NextRandom(randN, 97, 122) + (char)NextRandom(randN, 97, 122) + (char)NextRandom(randN, 97, 122) + (char)NextRandom(randN, 97, 122) +
                                 (char)NextRandom(randN, 35, 38) + NextRandom(randN, 1000, 9999).ToString();
            }
        }

        /// <summary>
        /// Reads four random bytes as an unsigned int and takes it modulo the range width, giving
        /// minValue up to maxValue - 1. For example, a draw of 1,000,000 with 65 and 90 gives
        /// 1,000,000 mod 25 = 0, so 65. Equal bounds make the modulus zero and throw
        /// DivideByZeroException.
        /// </summary>
        private static int NextRandom(RandomNumberGenerator randN, int minValue, int maxValue)
        {
            byte[] buffer = new byte[4];
            randN.GetBytes(buffer);
            uint value = BitConverter.ToUInt32(buffer, 0);
            return minValue + (int)(value % (uint)(maxValue - minValue));
        }

        /// <summary>
        /// Null until CreateStrongPassword has run; each later call of it replaces the value.
        /// </summary>
        public static string GetStrongPassword()
        {
            return StrongPassword;
        }

        /// <summary>
        /// Replaces userName's password with a fresh random one, logging in as that same user.
        /// Admin uses the configured password; any other user uses this station's stored
        /// PPC_USER_PW. Success needs the reply PASSWORD CHANGED, in any case. The new password is
        /// not stored here, so the caller must save GetStrongPassword.
        /// </summary>
        public static bool ChangePassword(string userName)
        {
            bool result = false;
            ClassPPC.Initialize();
            CreateStrongPassword();
            try
            {
                txs.FUNCTION_TYPE = FunctionType.SYSTEM;
                txs.COMMAND = SystemCommand.CHANGE_PW;
                txs.USER_ID = userName;
                txs.TARGET_USER = userName;
                if (userName.Equals("Admin"))
                {
                    txs.CLIENT_ID = DBClass.getStationValue(Environment.MachineName, "PPC_CLIENT_ID");
                    txs.USER_PW = DBClass.getConfig("PAYWARE_ADMIN_PASS");
                }
                else
                {
                    txs.CLIENT_ID = DBClass.getStationValue(Environment.MachineName, "PPC_CLIENT_ID");
                    txs.USER_PW = DBClass.getStationValue(Environment.MachineName, "PPC_USER_PW");
                }
                txs.NEW_USER_PW = GetStrongPassword();
                // The confirmation repeats the new password, so the two always agree.
                txs.NEW_CON_USER_PW = txs.NEW_USER_PW;

                responses = client.ProcessSystemCommand(txs);
                if (responses.RESPONSE_TEXT.ToUpper().Equals("PASSWORD CHANGED"))
                {
                    result = true;
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Change Password", MessageBoxButtons.OK);
            }

            return result;
        }

        /// <summary>
        /// Returns true when the server accepts the Admin password: it answers with the password's
        /// expiry date. An expired or invalid password, any other response text, or an exception
        /// gives false.
        /// </summary>
        public static bool CheckAdminPassword()
        {
            bool result = false;
            ClassPPC.Initialize();
            try
            {
                txs.FUNCTION_TYPE = FunctionType.SYSTEM;
                txs.COMMAND = SystemCommand.PW_EXP;
                txs.USER_ID = "Admin";
                txs.TARGET_USER = "Admin";
                // Admin is checked under this fixed client id rather than the station's, as in
                // CheckPasswordExpDate.
                txs.CLIENT_ID = "100010001";
                txs.USER_PW = DBClass.getConfig("PAYWARE_ADMIN_PASS");
                responses = client.ProcessSystemCommand(txs);
                if (ClassUtility.IsNumber(responses.RESPONSE_TEXT))
                {
                    // A numeric reply is made into a date by inserting slashes after the 2nd and
                    // 4th digits, so "010225" becomes "01/02/25". Convert.ToDateTime then reads it
                    // with the current culture. Days is truncated toward zero, so the expiry day
                    // itself gives 0 and counts, and a past date gives a negative value, which
                    // does not.
                    String s = responses.RESPONSE_TEXT.Insert(2, "/");
                    s = s.Insert(5, "/");
                    int days = Convert.ToDateTime(s).Subtract(DateTime.Now).Days;
                    if (days >= 0)
                    {
                        result = true;
                    }
                }
                else if (responses.RESPONSE_TEXT.ToUpper().Contains("EXPIRED"))
                {
                    result = false;
                }
                else if (responses.RESPONSE_TEXT.ToUpper().Contains("INVALID"))
                {
                    result = false;
                }
            }
            catch (Exception e)
            {
                result = false;
                MessageBox.Show(e.Message, "Check PPC Password", MessageBoxButtons.OK);
            }

            return result;
        }

        /// <summary>
        /// Returns true when the password of userName is expired or expires within 5 days. Non-Admin
        /// users log in with this station's stored client id and password. An INVALID response is
        /// shown to the user and returns false.
        /// </summary>
        public static bool CheckPasswordExpDate(string userName)
        {
            bool result = false;
            ClassPPC.Initialize();
            try
            {
                txs.FUNCTION_TYPE = FunctionType.SYSTEM;
                txs.COMMAND = SystemCommand.PW_EXP;
                txs.USER_ID = userName;
                txs.TARGET_USER = userName;

                if (userName.Equals("Admin"))
                {
                    txs.CLIENT_ID = "100010001";
                    txs.USER_PW = DBClass.getConfig("PAYWARE_ADMIN_PASS");
                }
                else
                {
                    txs.CLIENT_ID = DBClass.getStationValue(Environment.MachineName, "PPC_CLIENT_ID");
                    txs.USER_PW = DBClass.getStationValue(Environment.MachineName, "PPC_USER_PW");
                }

                responses = client.ProcessSystemCommand(txs);
                if (ClassUtility.IsNumber(responses.RESPONSE_TEXT))
                {
                    String s = responses.RESPONSE_TEXT.Insert(2, "/");
                    s = s.Insert(5, "/");
                    int days = Convert.ToDateTime(s).Subtract(DateTime.Now).Days;
                    // Uses the same date conversion as CheckAdminPassword. Days under 5 covers a
                    // past expiry (negative), today (0) and up to four whole days ahead, so a
                    // password due in ten days returns false.
                    if (days < 5)
                    {
                        result = true;
                    }
                }
                else if (responses.RESPONSE_TEXT.ToUpper().Contains("EXPIRED"))
                {
                    result = true;
                }
                else if (responses.RESPONSE_TEXT.ToUpper().Contains("INVALID"))
                {
                    // An INVALID reply is shown here and the result stays false.
                    MessageBox.Show("Invalid password.", "Check Password Exp", MessageBoxButtons.OK);
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Check Password Exp", MessageBoxButtons.OK);
            }

            return result;
        }

        /// <summary>
        /// A batch response that the server did not process fails its stage, as an exception does.
        /// </summary>
        static void CheckBatch(BatchResponse response)
        {
            if (response.TERMINATION_STATUS != ResponseTerminationStatus.SUCCESS)
            {
                // The message joins RESULT and RESPONSE_TEXT; DoSettle shows it as its stage's
                // error.
                throw new Exception(response.RESULT + ": " + response.RESPONSE_TEXT);
            }
        }

        /// <summary>
        /// Settles one station's cashier in two stages: a batch report, then a host close, each
        /// sent for six payment types in a fixed order. The method returns true if either stage got
        /// through all six calls. An exception or a response that was not processed fails a stage.
        /// </summary>
        public static bool DoSettle(string dayOpenTime, string station, string clientId, string pass)
        {
            bool reprotCmdSuccess = false;
            bool hostCloseSuccess = false;
            bool result = false;

            // Refreshes the shared client, rebuilding it if it is closed or faulted. This runs
            // outside any try, so a failure here reaches the caller.
            client = ClassPPC.GetClient();
            BatchTransaction tx = new BatchTransaction();
            BatchResponse product = new BatchResponse();
            // One request object serves every call. Only COMMAND, START_TRANS_DATE and
            // PAYMENT_TYPE change, so the login fields carry across both stages.
            tx.SOURCE = "CLIENT";

            tx.FUNCTION_TYPE = FunctionType.BATCH;
            // A client id that is not numeric fails this station only.
            long parsedClientId;
            if (!long.TryParse(clientId, out parsedClientId)) { return false; }
            tx.CLIENT_ID = parsedClientId;
            tx.USER_ID = station;
            tx.USER_PW = pass;

            //Report
            try
            {
                tx.COMMAND = BatchCommand.INQUIRY;
                // The "u" format is yyyy-MM-dd HH:mm:ssZ. Keeping its first 10 characters and
                // swapping the dashes gives yyyy.MM.dd. "u" does not convert to UTC, so the date
                // stays the local day parsed from dayOpenTime.
                tx.START_TRANS_DATE = Convert.ToDateTime(dayOpenTime).ToString("u").Remove(10).Replace('-', '.');

                // The first failing call throws, so the payment types after it are skipped in this
                // stage; the close stage still runs.
                tx.PAYMENT_TYPE = PaymentType.CREDIT;
                CheckBatch(client.ProcessBatch(tx));

                tx.PAYMENT_TYPE = PaymentType.DEBIT;
                CheckBatch(client.ProcessBatch(tx));

                tx.PAYMENT_TYPE = PaymentType.AMXACRED;
                CheckBatch(client.ProcessBatch(tx));

                tx.PAYMENT_TYPE = PaymentType.CHECK;
                CheckBatch(client.ProcessBatch(tx));

                tx.PAYMENT_TYPE = PaymentType.GIFT;
                CheckBatch(client.ProcessBatch(tx));

                tx.PAYMENT_TYPE = PaymentType.UNKNOWN;
                CheckBatch(client.ProcessBatch(tx));
                reprotCmdSuccess = true;
            }
            catch (Exception e)
            {
                reprotCmdSuccess = false;
                MessageBox.Show(e.Message, "Terminal Settle", MessageBoxButtons.OK);
            }

            //Host Close
            try
            {
                // The close runs whether the report succeeded or not.
                tx.COMMAND = BatchCommand.CLOSE;
                tx.START_TRANS_DATE = Convert.ToDateTime(dayOpenTime).ToString("u").Remove(10).Replace('-', '.');

                tx.PAYMENT_TYPE = PaymentType.CREDIT;
                CheckBatch(client.ProcessBatch(tx));

                tx.PAYMENT_TYPE = PaymentType.DEBIT;
                CheckBatch(client.ProcessBatch(tx));

                tx.PAYMENT_TYPE = PaymentType.AMXACRED;
                CheckBatch(client.ProcessBatch(tx));

                tx.PAYMENT_TYPE = PaymentType.CHECK;
                CheckBatch(client.ProcessBatch(tx));

                tx.PAYMENT_TYPE = PaymentType.GIFT;
                CheckBatch(client.ProcessBatch(tx));

                tx.PAYMENT_TYPE = PaymentType.UNKNOWN;
                CheckBatch(client.ProcessBatch(tx));

                hostCloseSuccess = true;
            }
            catch (Exception e)
            {
                hostCloseSuccess = false;
                MessageBox.Show(e.Message, "Host Close", MessageBoxButtons.OK);
            }

            // Either stage completing all six calls is enough for true; both failing gives false.
            if (reprotCmdSuccess || hostCloseSuccess)
            {
                result = true;
            }

            return result;
        }

        /// <summary>
        /// Empties the server's log at the fixed path by opening it in Truncate mode. A missing
        /// file or folder, or a file held by another process, throws. Every failure is ignored and
        /// the log is left as it was.
        /// </summary>
        public static void PurgeServerLog()
        {
            System.IO.FileStream serverLogFile = null;
            try
            {
                serverLogFile = new System.IO.FileStream(@"C:\PAYwarePC\Log\server.log", System.IO.FileMode.Truncate);
                serverLogFile.Close();
            }
            catch
            {
                //check if file is used by some programs
                if (serverLogFile != null)
                {
                    serverLogFile.Close();
                }
            }
        }

        /// <summary>
        /// Voids the credit transaction with this TROUTD as the station's user, then marks its
        /// tblBATCH row VOIDED. Returns true only when RESULT is exactly VOIDED, compared
        /// case-sensitively, and the update succeeds within two tries. trout and the stored client
        /// id are converted before the try, so non-numeric text throws FormatException to the
        /// caller. The shared tx and response are replaced.
        /// </summary>
        public static bool VoidTransaction(string trout)
        {
            bool result = false;
            client = ClassPPC.GetClient();

            tx = new Ixdara.PAYwarePC.Server.PaymentTransaction();
            response = new Ixdara.PAYwarePC.Server.PaymentResponse();
            tx.SOURCE = "CLIENT";

            tx.FUNCTION_TYPE = FunctionType.PAYMENT;
            tx.COMMAND = TransactionCommand.VOID;
            tx.PAYMENT_TYPE = PaymentType.CREDIT;
            tx.CLIENT_ID = Convert.ToInt64(DBClass.getStationValue(Environment.MachineName, "PPC_CLIENT_ID"));
            tx.USER_ID = Environment.MachineName;
            tx.USER_PW = DBClass.getStationValue(Environment.MachineName, "PPC_USER_PW");
            tx.TROUTD = System.Convert.ToInt32(trout);

            try
            {
                response = client.ProcessTransaction(tx, TransactionPriority.Critical);
                if (response.RESULT.Equals("VOIDED"))
                {
                    // TROUTD is an int, so it goes into the SQL unquoted.
                    myString = "UPDATE tblBATCH SET STATE = 'VOIDED' WHERE TROUTD = " + tx.TROUTD;
                    if (DBClass.UpdateData(myString))
                    {
                        result = true;
                    }
                    else
                    {
                        // A second failure returns false without another message.
                        MessageBox.Show("Database is in use, will try one more time.", "Void Transaction", MessageBoxButtons.OK);
                        if (DBClass.UpdateData(myString))
                        {
                            result = true;
                        }
                    }
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Void Transaction", MessageBoxButtons.OK);
            }

            return result;
        }

        /// <summary>
        /// Adds a tip to the transaction trout; success is a RESULT of TIP MODIFIED, in any case.
        /// Like VoidTransaction, it replaces the shared tx and response and converts its inputs
        /// outside the try. The database is not touched.
        /// </summary>
        public static bool AddTip(string trout, decimal amount)
        {
            bool result = false;
            client = ClassPPC.GetClient();

            tx = new Ixdara.PAYwarePC.Server.PaymentTransaction();
            response = new Ixdara.PAYwarePC.Server.PaymentResponse();
            tx.SOURCE = "CLIENT";

            tx.FUNCTION_TYPE = FunctionType.PAYMENT;
            tx.COMMAND = TransactionCommand.ADD_TIP;
            tx.PAYMENT_TYPE = PaymentType.CREDIT;
            tx.CLIENT_ID = Convert.ToInt64(DBClass.getStationValue(Environment.MachineName, "PPC_CLIENT_ID"));
            tx.USER_ID = Environment.MachineName;
            tx.USER_PW = DBClass.getStationValue(Environment.MachineName, "PPC_USER_PW");
            tx.TROUTD = System.Convert.ToInt32(trout);
            tx.TIP_AMOUNT = amount;

            try
            {
                response = client.ProcessTransaction(tx, TransactionPriority.Critical);
                if (response.RESULT.ToUpper() == "TIP MODIFIED")
                {
                    result = true;
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message, "Add Tip", MessageBoxButtons.OK);
            }

            return result;
        }

        public static decimal GetPaidAmount()
        {
            return paidAmount;
        }

        /// <summary>
        /// Reads the shared reply, which is null until a payment call has assigned it; calling this
        /// earlier throws NullReferenceException.
        /// </summary>
        public static String GetPaymentMedia()
        {
            return response.PAYMENT_MEDIA;
        }

        /// <summary>
        /// Same as GetPaymentMedia: after an ATM partial capture, this is the void's TROUTD.
        /// </summary>
        public static int GetTroutd()
        {
            return response.TROUTD;
        }

        public static String GetAccount()
        {
            return ClassPPC.ACCT_NUM_FOUR;
        }

        /// <summary>
        /// Runs a sale with track data and present flag 3 that must be captured in full. A full
        /// capture writes tblBATCH, tblPAYMENT and the log, and returns true. A partial capture is
        /// voided and returns false. A decline asking for the force flag is resent through
        /// SendDuplicate(true).
        /// </summary>
        public static bool ProcessAtm(int gid, decimal amount, String cardHolder, String trackData, String accFour)
        {
            bool result = false;
            GROUP_ID = gid;
            ACCT_NUM_FOUR = accFour;

            client = ClassPPC.GetClient();
            tx = new Ixdara.PAYwarePC.Server.PaymentTransaction();
            response = new Ixdara.PAYwarePC.Server.PaymentResponse();

            tx.SOURCE = "CLIENT";
            tx.CLIENT_ID = Convert.ToInt64(DBClass.getStationValue(Environment.MachineName, "PPC_CLIENT_ID"));
            tx.USER_ID = Environment.MachineName;
            tx.USER_PW = DBClass.getStationValue(Environment.MachineName, "PPC_USER_PW");
            tx.PAYMENT_TYPE = PaymentType.CREDIT;
            tx.FUNCTION_TYPE = FunctionType.PAYMENT;
            tx.COMMAND = TransactionCommand.SALE;

            if (client != null)
            {
                tx.PRESENT_FLAG = Convert.ToSByte(3);
                tx.TRACK_DATA = trackData;
                tx.TRANS_AMOUNT = amount;
                tx.CARDHOLDER = cardHolder;

                try
                {
                    // The invoice number is fetched inside the try, so its failure is reported
                    // like a server failure. response then stays the blank reply created above.
                    tx.INVOICE = DBClass.GetInvoiceNumber();
                    response = client.ProcessTransaction(tx, TransactionPriority.Critical);
                }
                catch (Exception e)
                {
                    MessageBox.Show("Error" + Environment.NewLine + e.Message, "Process", MessageBoxButtons.OK);
                }

                if (response.RESULT.ToUpper() == "CAPTURED")
                {
                    // The paid amount is AUTH_AMOUNT when positive, otherwise the request amount
                    // minus AMOUNT_DUE. For example, 40.00 requested with AUTH_AMOUNT 0 and
                    // AMOUNT_DUE 10.00 gives 30.00, which is short, so the sale is voided below.
                    if (response.AUTH_AMOUNT > 0)
                    {
                        paidAmount = response.AUTH_AMOUNT;
                    }
                    else
                    {
                        paidAmount = tx.TRANS_AMOUNT - response.AMOUNT_DUE;
                    }

                    // The batch row is written before the amount check, so a partial capture that
                    // is then voided has a row for VoidTransaction's UPDATE to mark.
                    InsertBatch("CAPTURED");
                    // A paid amount above the request matches neither branch: no payment row, no
                    // void, and false is returned.
                    if (tx.TRANS_AMOUNT == paidAmount)
                    {
                        result = true;

                        InsertPayment();
                        FormStart.WriteLogFile("ATM: " + response.PAYMENT_MEDIA.PadRight(10) + paidAmount.ToString("C").PadLeft(10));
                    }
                    else if (tx.TRANS_AMOUNT > paidAmount)
                    {
                        MessageBox.Show("Card has not enough fund available." + Environment.NewLine + "Transaction voided.", "ATM", MessageBoxButtons.OK, MessageBoxIcon.Information);
                        // The void replaces tx and response, so GetTroutd and GetPaymentMedia now
                        // describe the void.
                        ClassPPC.VoidTransaction(response.TROUTD.ToString());
                    }
                }
                else if (response.RESULT.ToUpper() == "DECLINED")
                {
                    // Only a decline whose text contains SEND FORCE_FLAG, case-sensitive, is
                    // resent with the flag; any other decline shows a message.
                    if (response.RESPONSE_TEXT.Contains("SEND FORCE_FLAG"))
                    {
                        try
                        {
                            if (SendDuplicate(true))
                            {
                                result = true;
                            }
                        }
                        catch (Exception e)
                        {
                            MessageBox.Show("Error" + Environment.NewLine + e.Message, "Process", MessageBoxButtons.OK);
                        }
                    }
                    else
                    {
                        MessageBox.Show("Card has not enough fund available.", "ATM", MessageBoxButtons.OK);
                    }
                }
                else
                {
                    MessageBox.Show("Fail to process card." + Environment.NewLine + Environment.NewLine +
                                    "RESULT:   " + response.RESULT + Environment.NewLine + "RESPONSE: " +
                                    response.RESPONSE_TEXT + Environment.NewLine + "TERMINATION STATUS:   " +
                                    response.TERMINATION_STATUS, "Card Processor", MessageBoxButtons.OK);
                    FormStart.WriteLogFile("Failed to process card: " + response.RESPONSE_TEXT + " " + response.TERMINATION_STATUS);
                }
            }

            return result;
        }

        /// <summary>
        /// Runs a card sale. When auto is set, it sends track data with present flag 3. Otherwise
        /// trackData is sent as the account number with expiry month and year and present flag 2.
        /// Unlike ProcessAtm, any capture counts as success and is recorded; a partial one gets a
        /// warning. tableNum and checkNum go into the log line.
        /// </summary>
        public static bool Process(int gid, bool auto, decimal amount, String cardHolder, String trackData, String accFour,
                                    String expMo, String expYr, String tableNum, int checkNum)
        {
            bool result = false;
            GROUP_ID = gid;
            ACCT_NUM_FOUR = accFour;
            TABLE_NUMBER = tableNum;
            CHECK_NUMBER = checkNum;

            client = ClassPPC.GetClient();
            tx = new Ixdara.PAYwarePC.Server.PaymentTransaction();
            response = new Ixdara.PAYwarePC.Server.PaymentResponse();

            tx.SOURCE = "CLIENT";
            tx.CLIENT_ID = Convert.ToInt64(DBClass.getStationValue(Environment.MachineName, "PPC_CLIENT_ID"));
            tx.USER_ID = Environment.MachineName;
            tx.USER_PW = DBClass.getStationValue(Environment.MachineName, "PPC_USER_PW");
            tx.PAYMENT_TYPE = PaymentType.CREDIT;
            tx.FUNCTION_TYPE = FunctionType.PAYMENT;
            tx.COMMAND = TransactionCommand.SALE;

            if (client != null)
            {
                if (auto)
                {
                    tx.PRESENT_FLAG = Convert.ToSByte(3);
                    tx.TRACK_DATA = trackData;
                    tx.TRANS_AMOUNT = amount;
                    tx.CARDHOLDER = cardHolder;
                }
                else
                {
                    tx.PRESENT_FLAG = Convert.ToSByte(2);
                    tx.ACCT_NUM = trackData;
                    tx.EXP_MONTH = expMo;
                    tx.EXP_YEAR = expYr;
                    tx.TRANS_AMOUNT = amount;
                    tx.CARDHOLDER = cardHolder;
                }

                try
                {
                    tx.INVOICE = DBClass.GetInvoiceNumber();
                    response = client.ProcessTransaction(tx, TransactionPriority.Critical);
                }
                catch (Exception e)
                {
                    MessageBox.Show("Error" + Environment.NewLine + e.Message, "Process", MessageBoxButtons.OK);
                }

                if (response.RESULT.ToUpper() == "CAPTURED")
                {
                    // Success is set before the amount check, so a partial capture still returns
                    // true.
                    result = true;
                    if (response.AUTH_AMOUNT > 0)
                    {
                        paidAmount = response.AUTH_AMOUNT;
                    }
                    else
                    {
                        paidAmount = tx.TRANS_AMOUNT - response.AMOUNT_DUE;
                    }

                    InsertBatch("CAPTURED");
                    InsertPayment();
                    // The log line pads the table to 10 characters and the check number to 2. It
                    // left-aligns the media in 10 and right-aligns the currency-formatted amount
                    // in 10.
                    FormStart.WriteLogFile(tableNum.PadRight(10) + " - " + checkNum.ToString().PadRight(2) + " " + response.PAYMENT_MEDIA.PadRight(10) + paidAmount.ToString("C").PadLeft(10));
                    if (tx.TRANS_AMOUNT > paidAmount)
                    {
                        MessageBox.Show("Customer was charged partial amount due to insufficient credit.", "Payment Manager", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    }
                }
                else if (response.RESULT.ToUpper() == "DECLINED")
                {
                    if (response.RESPONSE_TEXT.Contains("SEND FORCE_FLAG"))
                    {
                        try
                        {
                            if (SendDuplicate(false))
                            {
                                result = true;
                            }
                        }
                        catch (Exception e)
                        {
                            MessageBox.Show("Error" + Environment.NewLine + e.Message, "Process", MessageBoxButtons.OK);
                        }
                    }
                    else
                    {
                        MessageBox.Show("DECLINED. " + Environment.NewLine + "Ask customer another method of payment.", "Card Processor", MessageBoxButtons.OK);
                    }
                }
                else
                {
                    MessageBox.Show("Fail to process card." + Environment.NewLine + Environment.NewLine +
                                    "RESULT:   " + response.RESULT + Environment.NewLine +
                                    "RESPONSE: " + response.RESPONSE_TEXT + Environment.NewLine +
                                    "TERMINATION STATUS:   " + response.TERMINATION_STATUS, "Card Processor", MessageBoxButtons.OK);
                    FormStart.WriteLogFile("Failed to process card: " + response.RESPONSE_TEXT + " " + response.TERMINATION_STATUS);
                }
            }

            return result;
        }

        /// <summary>
        /// Resends the tx left by the last Process or ProcessAtm call with FORCE_FLAG set, so it
        /// must follow that call before anything replaces tx. An ATM capture is recorded as a
        /// payment only when full; otherwise it is voided and false is returned. A card capture is
        /// always recorded, with a warning if partial.
        /// </summary>
        static bool SendDuplicate(bool isAtm)
        {
            bool result = false;

            try
            {
                // The flag is a string and stays on tx afterwards; a later void builds a new
                // request.
                tx.FORCE_FLAG = "TRUE";
                response = client.ProcessTransaction(tx, TransactionPriority.Critical);
            }
            catch (Exception e)
            {
                MessageBox.Show("Error" + Environment.NewLine + e.Message, "Process", MessageBoxButtons.OK);
            }

            if (response.RESULT.ToUpper() == "CAPTURED")
            {
                result = true;
                if (response.AUTH_AMOUNT > 0)
                {
                    paidAmount = response.AUTH_AMOUNT;
                }
                else
                {
                    paidAmount = tx.TRANS_AMOUNT - response.AMOUNT_DUE;
                }
                InsertBatch("CAPTURED");
                if (isAtm)
                {
                    if (tx.TRANS_AMOUNT == paidAmount)
                    {
                        InsertPayment();
                        FormStart.WriteLogFile("ATM: " + response.PAYMENT_MEDIA.PadRight(10) + paidAmount.ToString("C").PadLeft(10));
                    }
                }
                else
                {
                    InsertPayment();
                    FormStart.WriteLogFile("    " + response.PAYMENT_MEDIA.PadRight(10) + paidAmount.ToString("C").PadLeft(10));
                }

                if (tx.TRANS_AMOUNT > paidAmount)
                {
                    if (isAtm)
                    {
                        // An ATM partial capture is reported as failure even though the server
                        // captured it, because it is voided right after.
                        result = false;
                        MessageBox.Show("Card has not enough fund available." + Environment.NewLine + "Transaction voided.", "ATM", MessageBoxButtons.OK);
                        VoidTransaction(response.TROUTD.ToString());
                        FormStart.WriteLogFile("ATM VOIDED: " + response.PAYMENT_MEDIA.PadRight(10) + paidAmount.ToString("C").PadLeft(10));
                    }
                    else
                    {
                        MessageBox.Show("Customer was charged partial amount due to insufficient credit.", "Payment Manager", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    }
                }
            }
            else if (response.RESULT.ToUpper() == "DECLINED")
            {
                if (isAtm)
                {
                    MessageBox.Show("Card has not enough fund available." + Environment.NewLine + "Request was declined.", "ATM", MessageBoxButtons.OK);
                }
                else
                {
                    MessageBox.Show("DECLINED. " + Environment.NewLine + "Ask customer another method of payment.", "Card Processor", MessageBoxButtons.OK);
                }
            }
            else
            {
                MessageBox.Show("Fail to process card." + Environment.NewLine + Environment.NewLine +
                                "RESULT:   " + response.RESULT + Environment.NewLine +
                                "RESPONSE: " + response.RESPONSE_TEXT + Environment.NewLine +
                                "TERMINATION STATUS:   " + response.TERMINATION_STATUS, "Card Processor", MessageBoxButtons.OK);
                FormStart.WriteLogFile("Failed to process card: " + response.RESPONSE_TEXT + " " + response.TERMINATION_STATUS);
            }

            return result;
        }

        /// <summary>
        /// Doubles each single quote so a value fits inside a quoted SQL literal; for example, a'b
        /// becomes a''b. null stays null, and concatenating null adds nothing, so the column gets
        /// ''.
        /// </summary>
        static string SqlQuote(string value)
        {
            return value == null ? null : value.Replace("'", "''");
        }

        /// <summary>
        /// Writes one tblBATCH row for the current reply. It tries up to five times, showing a
        /// message after each failed try, and stops after the fifth without telling the caller.
        /// </summary>
        static void InsertBatch(String result)
        {
            bool dataInserted = false;
            int tryCount = 0;

            // Values are positional because the INSERT names no columns: TROUTD, media, last four
            // digits, paid amount, auth code, local time, result and machine name. F2 writes 37.5
            // as 37.50, and the time uses the current culture's format.
            myString = "INSERT INTO tblBATCH VALUES (" + response.TROUTD + ", '" + SqlQuote(response.PAYMENT_MEDIA) + "', '" +
                       SqlQuote(ACCT_NUM_FOUR) + "', " + paidAmount.ToString("F2") + ", '" + SqlQuote(response.AUTH_CODE) + "', '" +
                       DateTime.Now.ToString() + "', '" + SqlQuote(result) + "', '" + Environment.MachineName + "')";
            while (!dataInserted && tryCount < 5)
            {
                if (DBClass.InsertData(myString))
                {
                    dataInserted = true;
                }
                else
                {
                    MessageBox.Show("Database is locked by other user, will try one more time.", "Insert Batch", MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
                tryCount++;
            }
        }

        /// <summary>
        /// Writes one tblPAYMENT row of thirteen positional values in table column order. It tries
        /// up to three times and returns whether one try succeeded; the sale methods do not check
        /// the value.
        /// </summary>
        static bool InsertPayment()
        {
            bool dataInserted = false;
            int tryCount = 0;

            // CASHBACK_AMNT comes from the request, which the sale methods never set, so it holds
            // the new request's default; the two balances come from the reply.
            myString = "INSERT INTO tblPAYMENT VALUES ('" + DateTime.Now.ToString() + "', '" + Environment.MachineName + "', " +
                       GROUP_ID + ", '" + SqlQuote(response.PAYMENT_MEDIA) + "', " + paidAmount.ToString("F2") + ", " + response.TROUTD + ", '"
                       + SqlQuote(response.REFERENCE) + "', '" + SqlQuote(ACCT_NUM_FOUR) + "', '" + SqlQuote(tx.CARDHOLDER) + "', '" + SqlQuote(response.AUTH_CODE) +
                       "', " + tx.CASHBACK_AMNT.ToString("F2") + ", " +
                       response.FS_AVAIL_BALANCE.ToString("F2") + ", " + response.CB_AVAIL_BALANCE.ToString("F2") + ")";

            while (!dataInserted && tryCount < 3)
            {
                if (DBClass.InsertData(myString))
                {
                    dataInserted = true;
                }
                else
                {
                    MessageBox.Show("Database is locked by other user, will try one more time.", "Insert Payment", MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
                tryCount++;
            }

            return (dataInserted);
        }

        /// <summary>
        /// Settles every station in tblSTATION, one after another, and a failure does not stop the
        /// rest. The start date is one month back, or the oldest GTXTIME in tblBATCH if that is
        /// earlier. Returns false if any station's DoSettle returned false. No report is printed.
        /// </summary>
        public static bool ForceSettle()
        {
            String dayOpenTime;
            System.Data.DataSet dsStation;
            System.Data.DataTable dtStation;
            System.Data.DataRow[] drsStation;
            bool result, runReport;
            String latestUnsettled;

            // The date becomes culture-formatted text that DoSettle and the compare below parse
            // back with Convert.ToDateTime in the same culture.
            DateTime preMonth = DateTime.Now.AddMonths(-1);
            dayOpenTime = preMonth.ToString();
            result = true;
            runReport = true;
            DateTime dClose = DateTime.Now;
            dsStation = new System.Data.DataSet();
            dtStation = new System.Data.DataTable();
            myString = "SELECT * FROM tblSTATION";
            dsStation = DBClass.GetDataSet(myString);
            dtStation = dsStation.Tables[0];
            drsStation = dtStation.Select();

            myString = "SELECT MIN(GTXTIME) FROM tblBATCH";
            latestUnsettled = DBClass.GetDataValue(myString);
            if (latestUnsettled != null)
            {
                // The earlier date wins: an oldest batch time six weeks back replaces the
                // one-month start.
                if ((DateTime.Compare(Convert.ToDateTime(latestUnsettled), Convert.ToDateTime(dayOpenTime))) < 0)
                {
                    dayOpenTime = latestUnsettled;
                }
            }

            for (int i = 0; i < drsStation.Length; i++)
            {
                // A DBNull column gives an empty string, so an empty client id fails only that
                // station, at DoSettle's TryParse.
                if (!DoSettle(dayOpenTime, drsStation[i]["STATION_NAME"].ToString(), drsStation[i]["PPC_CLIENT_ID"].ToString(),
                    drsStation[i]["PPC_USER_PW"].ToString()))
                {
                    runReport = false;
                }
            }

            if (runReport)
            {
                result = true;
            }
            else
            {
                result = false;
            }

            return result;
        }

        /// <summary>
        /// Uses the same station loop as ForceSettle, starting from the caller's dayOpenTime and
        /// moving earlier only when tblBATCH holds an older GTXTIME. Returns false if any station
        /// failed.
        /// </summary>
        public static bool Settle(String dayOpenTime)
        {
            System.Data.DataSet dsStation;
            System.Data.DataTable dtStation;
            System.Data.DataRow[] drsStation;
            bool returnResult = true;
            bool ppcResult = true;
            String latestUnsettled;
            String dClose = null;

            // The close time is taken before settling starts, so the report ends when settlement
            // began.
            dClose = System.DateTime.Now.ToString("G");
            dsStation = new System.Data.DataSet();
            dtStation = new System.Data.DataTable();
            myString = "SELECT * FROM tblSTATION";
            dsStation = DBClass.GetDataSet(myString);
            dtStation = dsStation.Tables[0];
            drsStation = dtStation.Select();

            myString = "SELECT MIN(GTXTIME) FROM tblBATCH";
            latestUnsettled = DBClass.GetDataValue(myString);
            if (latestUnsettled != null)
            {
                if ((DateTime.Compare(Convert.ToDateTime(latestUnsettled), Convert.ToDateTime(dayOpenTime))) < 0)
                {
                    dayOpenTime = latestUnsettled;
                }
            }

            for (int i = 0; i < drsStation.Length; i++)
            {
                if (!DoSettle(dayOpenTime, drsStation[i]["STATION_NAME"].ToString(), drsStation[i]["PPC_CLIENT_ID"].ToString(),
                    drsStation[i]["PPC_USER_PW"].ToString()))
                {
                    ppcResult = false;
                }
            }

            if (!ppcResult)
            {
                returnResult = false;
            }

            // The report covers dayOpenTime, possibly moved earlier, to dClose, and is printed
            // even when stations failed.
            ClassOposPrinter.PrintSettlementReport(dayOpenTime, dClose);

            return returnResult;
        }
    }
}
