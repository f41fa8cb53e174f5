/*
 * Opens a certificate-secured net.tcp channel to a server whose address comes from the database,
 * then uses it for password-expiry checks and end-of-day batch settlement. InitializeConnection
 * builds the binding, endpoint identity and channel factory and stores the channel in static
 * fields; GetClient reuses that channel and rebuilds it only when it is Closed or Faulted. Because
 * GetClient casts the stored channel, Initialize or InitializeConnection must run before DoSettle
 * or ForceSettle. ForceSettle reads every station row and the oldest batch time, then calls
 * DoSettle per station. DoSettle runs a terminal-settle pass and then a host-close pass over six
 * payment types. Failures are shown in message boxes and turned into false results rather than
 * thrown.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using Ixdara.PAYwarePC.Server;
using System.IdentityModel.Selectors;
using System.IdentityModel.Tokens;
using System.Security.Principal;
using System.ServiceModel;
using System.ServiceModel.Channels;
using System.ServiceModel.Security;
using System.ServiceModel.Description;
using System.Security.Cryptography.X509Certificates;
using System.Windows.Forms;
using System.Net;
using System.Text.RegularExpressions;

namespace VELMERIX
{
    static class ClassPPC
    {
        #region Class level constants

        /// <summary>
        /// Subject name used both to find the certificate identity expected from the server and to
        /// select the client certificate presented to it.
        /// </summary>
        const string PPC_CERT_NAME = "PPCSignedByCA2";
        /// <summary>
        /// Handed to CustomCertificateValidator when the factory is configured.
        /// </summary>
        const string PPC_CERT_CN = "PPCSignedByCA2";
        /// <summary>
        /// Endpoint identity used only when no certificate with the subject name is found in the
        /// local machine store.
        /// </summary>
        const string PPC_DNS_IDENTITY = "PPCSignedByCA2";
        const string _IP_MATCH_EXPRESSION = @"^([1-9]|[1-9][0-9]|1[0-9][0-9]|2[0-4][0-9]|25[0-5])(\.([0-9]|[1-9][0-9]|1[0-9][0-9]|2[0-4][0-9]|25[0-5])){3}$";

        #endregion

        /// <summary>
        /// Shared channel, replaced together with clientFactory each time InitializeConnection
        /// runs.
        /// </summary>
        private static IPAYwarePCServiceEndpoint client = null;
        private static ChannelFactory<IPAYwarePCServiceEndpoint> clientFactory = null;
        /// <summary>
        /// Reused by both password checks; Initialize replaces it with a fresh object before each
        /// check so no field from an earlier command carries over.
        /// </summary>
        static SystemTransaction txs;
        static SystemResponse responses;
        /// <summary>
        /// Holds the SQL text that ForceSettle builds before each query.
        /// </summary>
        static string myString;

        /// <summary>
        /// Initializes the PAYware PC Service
        /// </summary>
        /// <returns></returns>
        public static void Initialize()
        {

            txs = new SystemTransaction();
            responses = new SystemResponse();
            // Always builds a new channel and aborts the previous one, so every password check
            // reconnects.
            InitializeConnection();
        }

        /// <summary>
        /// Creates the connection to the PPC
        /// </summary>
        /// <returns></returns>
        public static IPAYwarePCServiceEndpoint GetClient()
        {
            // A Closed or Faulted channel is rebuilt, and a null client throws here.
            if (((IClientChannel)client).State == CommunicationState.Closed || ((IClientChannel)client).State == CommunicationState.Faulted)
            {
                InitializeConnection();
            }

            return client;
        }

        public static void InitializeConnection()
        {
            #region Instantiate and configure the client.

            EndpointIdentity PPCEndpointIdentity;

            // A localhost or loopback host in this value is rewritten to the machine's IPv4
            // address further down.
            string endpointUri = DBClass.getConfig("PAYWARE_END_POINT");      //"net.tcp://localhost:22001"

            // Transport security with a certificate client credential means the TLS layer
            // authenticates both sides before any command is sent.
            NetTcpBinding binding = new NetTcpBinding(SecurityMode.Transport);

            binding.Security.Transport.ProtectionLevel = System.Net.Security.ProtectionLevel.EncryptAndSign;
            binding.Security.Transport.ClientCredentialType = TcpClientCredentialType.Certificate;

            // Define a PPC server's certificate identity.
            PPCEndpointIdentity = EndpointIdentity.CreateDnsIdentity(PPC_DNS_IDENTITY);


            X509Certificate2 PPCCert = new X509Certificate2();
            X509Store certStore = new X509Store(StoreName.My, StoreLocation.LocalMachine);
            certStore.Open(OpenFlags.ReadOnly);
            X509Certificate2Collection PPCCertCollection = new X509Certificate2Collection();
            // FindBySubjectName matches on a substring of the subject, and validOnly false also
            // returns expired or untrusted certificates.
            PPCCertCollection = certStore.Certificates.Find(X509FindType.FindBySubjectName, PPC_CERT_NAME, false);

            EndpointIdentity PPCIdentity = null;

            if (PPCCertCollection.Count > 0)
            {
                // With several matches, only the first is used.
                PPCIdentity = EndpointIdentity.CreateX509CertificateIdentity(PPCCertCollection[0]);
            }
            // change "endpointUri" to machine IP
            string myhostname = Dns.GetHostName();
            string localip = null;
            bool isMatch = false;

            for (int i = 0; i < Dns.GetHostEntry(myhostname).AddressList.GetLength(0) - 1; i++)
            {
                string temp = null;
                temp = Dns.GetHostEntry(myhostname).AddressList[i].ToString();

                // The first IPv4 address found wins, and the loop stops there.
                isMatch = Regex.IsMatch(temp, _IP_MATCH_EXPRESSION);
                if (isMatch)
                {
                    localip = temp;
                    break;
                }
            }
            // When no IPv4 address was found, the configured endpoint is used unchanged.
            if (localip != null)
            {
                if (endpointUri.ToUpper().Contains("LOCALHOST"))
                {
                    endpointUri = endpointUri.ToUpper().Replace("LOCALHOST", localip);
                }
                else if (endpointUri.ToUpper().Contains("127.0.0.1"))
                {
                    endpointUri = endpointUri.ToUpper().Replace("127.0.0.1", localip);
                }
            }

            // Create the EndpointAddress and ChannelFactory.
            EndpointAddress remoteAddress;
            // A certificate identity found in the store is preferred over the DNS identity.
            if (PPCIdentity != null)
            {
                remoteAddress = new EndpointAddress(new Uri(endpointUri), PPCIdentity);
            }
            else
            {
                remoteAddress = new EndpointAddress(new Uri(endpointUri), PPCEndpointIdentity);
            }
            ChannelFactory<IPAYwarePCServiceEndpoint> factory = new ChannelFactory<IPAYwarePCServiceEndpoint>(binding, remoteAddress);


            // Provide the client certificate, which should be trusted by the Service.
            factory.Credentials.ClientCertificate.SetCertificate(
                        StoreLocation.LocalMachine,
                        StoreName.My,
                        X509FindType.FindBySubjectName,
                        PPC_CERT_NAME);

            // Custom PPC Server certificate validation to check Certificate Issuer CN (vs strict exact chain-building).
            factory.Credentials.ServiceCertificate.Authentication.CertificateValidationMode = System.ServiceModel.Security.X509CertificateValidationMode.Custom;
            // Replaces chain-building validation of the server certificate with the validator's
            // own check.
            factory.Credentials.ServiceCertificate.Authentication.CustomCertificateValidator = new CustomCertificateValidator(PPC_CERT_CN);

            // Increase the buffer size limits needed for sending/receiving replies to User Account management PPC commands no restricition for now
            binding.MaxBufferSize = 2147483646;
            binding.MaxReceivedMessageSize = binding.MaxBufferSize;
            // MaxValue send and receive timeouts put no binding-level limit on a call.
            binding.SendTimeout = TimeSpan.MaxValue;
            binding.ReceiveTimeout = TimeSpan.MaxValue;

            // The previous channel and factory are aborted rather than closed, which works even
            // when they are Faulted.
            if (client != null) { ((IClientChannel)client).Abort(); }
            if (clientFactory != null) { clientFactory.Abort(); }
            clientFactory = factory;
            // The operation timeout set on the next line limits each call on this channel to 30
            // minutes.
            client = factory.CreateChannel();
            ((IContextChannel)client).OperationTimeout = new TimeSpan(0, 30, 0);
            #endregion
        }

        /// <summary>
        /// Returns true when the Admin password has already expired or expires in fewer than five
        /// days; an invalid reply, any other reply, or an exception returns false.
        /// </summary>
        public static bool CheckAdminPassword()
        {
            bool _ret = false;
            Initialize();
            try
            {
                txs.FUNCTION_TYPE = FunctionType.MANAGE_USER;
                txs.COMMAND = SystemCommand.CHECK_PASSWORD_EXP_DATE;
                txs.USER_ID = "Admin";
                txs.TARGET_USER = "Admin";
                // Fixed client id used for the Admin account here and in CheckPasswordExpDate.
                txs.CLIENT_ID = "100010001";
                txs.USER_PW = DBClass.getConfig("PAYWARE_ADMIN_PASS");
                responses = client.ProcessSystemCommand(txs);
                // A numeric reply is read as eight date digits; inserting '/' at index 2 and then
                // at index 5 turns "MMddyyyy" into "MM/dd/yyyy".
                if (ClassUtility.IsNumber(responses.RESPONSE_TEXT))
                {
                    string ddd = responses.RESPONSE_TEXT.Insert(2, "/");
                    ddd = ddd.Insert(5, "/");
                    // Convert.ToDateTime parses with the current culture, and Days truncates, so 4
                    // days 23 hours counts as 4 and a past date gives a negative count.
                    int remainingdays = (Convert.ToDateTime(ddd) - DateTime.Now).Days;
                    if (remainingdays < 5)
                    {
                        _ret = true;
                    }
                }
                else if (responses.RESPONSE_TEXT.ToUpper().Contains("EXPIRED"))
                {
                    _ret = true;
                }
                else if (responses.RESPONSE_TEXT.ToUpper().Contains("INVALID"))
                {
                    _ret = false;
                }
            }
            catch (Exception ex)
            {
                _ret = false;
                MessageBox.Show(ex.Message, "Check PPC Password", MessageBoxButtons.OK);
            }
            return _ret;
        }

        /// <summary>
        /// Same expiry test as CheckAdminPassword for any user, with a message box on an INVALID
        /// reply.
        /// </summary>
        public static bool CheckPasswordExpDate(string userName)
        {
            bool flag = false;
            Initialize();
            try
            {
                txs.FUNCTION_TYPE = FunctionType.MANAGE_USER;
                txs.COMMAND = SystemCommand.CHECK_PASSWORD_EXP_DATE;
                txs.USER_ID = userName;
                txs.TARGET_USER = userName;
                // The comparison is case-sensitive, so "admin" is looked up in the station table
                // like any other user.
                if (userName.Equals("Admin"))
                {
                    txs.CLIENT_ID = "100010001";
                    txs.USER_PW = DBClass.getConfig("PAYWARE_ADMIN_PASS");
                }
                else
                {
                    // Credentials are read from the station row keyed by this machine's name.
                    txs.CLIENT_ID = DBClass.getStationValue(Environment.MachineName, "PPC_CLIENT_ID");
                    txs.USER_PW = DBClass.getStationValue(Environment.MachineName, "PPC_USER_PW");
                }
                responses = client.ProcessSystemCommand(txs);
                if (ClassUtility.IsNumber(responses.RESPONSE_TEXT))
                {
                    string ddd = responses.RESPONSE_TEXT.Insert(2, "/");
                    ddd = ddd.Insert(5, "/");
                    int remainingdays = (Convert.ToDateTime(ddd) - DateTime.Now).Days;
                    if (remainingdays < 5)
                    {
                        flag = true;
                    }
                }
                else if (responses.RESPONSE_TEXT.ToUpper().Contains("EXPIRED"))
                {
                    flag = true;
                }
                else if (responses.RESPONSE_TEXT.ToUpper().Contains("INVALID"))
                {
                    MessageBox.Show("Invalid password.", "Check Password Exp", MessageBoxButtons.OK);
                }
            }
            catch (Exception ex)
            { MessageBox.Show(ex.Message, "Check Password Exp", MessageBoxButtons.OK); }
            return flag;
        }

        /// <summary>
        /// A batch response that the server did not process fails its phase, as an exception does.
        /// </summary>
        static BatchResponse CheckBatch(BatchResponse response)
        {
            if (response.TERMINATION_STATUS != ResponseTerminationStatus.SUCCESS)
            {
                // The RESULT and RESPONSE_TEXT carried in this exception become the text DoSettle
                // shows in its message box.
                throw new Exception(response.RESULT + ": " + response.RESPONSE_TEXT);
            }
            return response;
        }

        /// <summary>
        /// Settles one station and returns true when at least one of the two phases completes for
        /// all six payment types.
        /// </summary>
        public static bool DoSettle(string dayOpenTime, string station, string clientId, string pass)
        {
            bool flag = false;
            bool settleFlag = false;
            bool hcFlag = false;

            // Keeps the shared client; a channel left Faulted by an earlier call is rebuilt.
            client = GetClient();

            // These locals hide the static txs and responses, so the shared SystemTransaction is
            // not touched.
            BatchTransaction txs = new BatchTransaction();
            BatchResponse responses = new BatchResponse();

            txs.SOURCE = "CLIENT";
            txs.FUNCTION_TYPE = FunctionType.BATCH;
            // A client id that is not numeric fails this station only.
            long parsedClientId;
            if (!long.TryParse(clientId, out parsedClientId)) { return false; }
            txs.CLIENT_ID = parsedClientId;
            txs.USER_ID = station;
            txs.USER_PW = pass;

            try
            {
                txs.COMMAND = BatchCommand.TERMINAL_SETTLE;
                // Format "u" yields "yyyy-MM-dd HH:mm:ssZ"; Remove(10) keeps the date and the
                // dashes become dots, giving "yyyy.MM.dd".
                txs.START_TRANS_DATE = Convert.ToDateTime(dayOpenTime).ToString("u").Remove(10).Replace('-', '.');
                txs.PAYMENT_TYPE = PaymentType.GIFT_CERTIFICATE;
                // An exception or a response that was not processed fails the phase and skips
                // the remaining payment types for it.
                responses = CheckBatch(client.ProcessBatch(txs));
                txs.PAYMENT_TYPE = PaymentType.BUSINESS_ACCT;
                responses = CheckBatch(client.ProcessBatch(txs));
                txs.PAYMENT_TYPE = PaymentType.DEBIT_CARD;
                responses = CheckBatch(client.ProcessBatch(txs));
                txs.PAYMENT_TYPE = PaymentType.CHECK_GATEWAY;
                responses = CheckBatch(client.ProcessBatch(txs));
                txs.PAYMENT_TYPE = PaymentType.HEARTLAND;
                responses = CheckBatch(client.ProcessBatch(txs));
                txs.PAYMENT_TYPE = PaymentType.CREDIT_CARD;
                responses = CheckBatch(client.ProcessBatch(txs));
                settleFlag = true;
            }
            catch (Exception ex)
            {
                settleFlag = false;
                MessageBox.Show(ex.Message, "Terminal Settle", MessageBoxButtons.OK);
            }

            // Host close runs even when the terminal settle phase failed.
            try
            {
                txs.COMMAND = BatchCommand.HOST_CLOSE;
                txs.START_TRANS_DATE = Convert.ToDateTime(dayOpenTime).ToString("u").Remove(10).Replace('-', '.');
                txs.PAYMENT_TYPE = PaymentType.GIFT_CERTIFICATE;
                responses = CheckBatch(client.ProcessBatch(txs));
                txs.PAYMENT_TYPE = PaymentType.BUSINESS_ACCT;
                responses = CheckBatch(client.ProcessBatch(txs));
                txs.PAYMENT_TYPE = PaymentType.DEBIT_CARD;
                responses = CheckBatch(client.ProcessBatch(txs));
                txs.PAYMENT_TYPE = PaymentType.CHECK_GATEWAY;
                responses = CheckBatch(client.ProcessBatch(txs));
                txs.PAYMENT_TYPE = PaymentType.HEARTLAND;
                responses = CheckBatch(client.ProcessBatch(txs));
                txs.PAYMENT_TYPE = PaymentType.CREDIT_CARD;
                responses = CheckBatch(client.ProcessBatch(txs));
                hcFlag = true;
            }
            catch (Exception ex)
            {
                hcFlag = false;
                MessageBox.Show(ex.Message, "Host Close", MessageBoxButtons.OK);
            }

            if (settleFlag || hcFlag) { flag = true; }
            return flag;
        }

        /// <summary>
        /// Settles every station and returns true only when each one reports success.
        /// </summary>
        public static bool ForceSettle()
        {
            DateTime openTime = DateTime.Now;
            openTime = openTime.AddMonths(-1);
            // Default start is one month before now, written in the current culture's general
            // format so Convert.ToDateTime can read it back.
            string dateOpenTime = openTime.ToString("G");
            bool allFlag = true; bool stFlag = true;

            string currDate = null;
            openTime = DateTime.Now;
            currDate = openTime.ToString("G");

            DataSet dr = new DataSet();
            DataTable dt = new DataTable();
            myString = "SELECT * FROM tblSTATION";
            dr = DBClass.GetDataSet(myString);
            dt = dr.Tables[0];
            DataRow[] foundRows = dt.Select();

            // query date for earliest date of open trans in DB
            myString = "SELECT MIN(GTXTIME) FROM tblBATCH";
            // A null result leaves the one-month default in place.
            string openDate = DBClass.GetDataValue(myString);
            if (openDate != null)
            {
                // The earlier of the two dates becomes the settlement start, so open batches older
                // than a month are included.
                if (DateTime.Compare(Convert.ToDateTime(openDate), Convert.ToDateTime(dateOpenTime)) < 0)
                {
                    dateOpenTime = openDate;
                }
            }

            // Each station is attempted even after an earlier one fails.
            for (int i = 0; i < foundRows.Length; i++)
            {
                if (DoSettle(dateOpenTime, foundRows[i]["STATION_NAME"].ToString(), foundRows[i]["PPC_CLIENT_ID"].ToString(), foundRows[i]["PPC_USER_PW"].ToString()))
                {
                }
                else
                {
                    stFlag = false;
                }
            }
            if (stFlag)
            { allFlag = true; }
            else
            { allFlag = false; }

            return allFlag;
        }
    //end of class
    }
}
