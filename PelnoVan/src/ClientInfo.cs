using System;
using System.Linq;
using System.Text;
using System.Security.Cryptography;
using System.Runtime.Serialization;
using System.Runtime.Serialization.Json;
using System.IO;

namespace PelnoVan
{
    /// <summary>
    /// Request header sent with every call; members are written in Order, so the JSON keys come out
    /// as api, id, time, token.
    /// </summary>
    [DataContract]
    public class ClientInfo
    {
        /* Api version for GetData methods from the booking service */
        [DataMember(Order=0)]
        public string api = version;
        /// <summary>
        /// Verify rejects any instance whose api field no longer equals this constant.
        /// </summary>
        const string version = "1.1.13";
        /* UUID for client given by the booking service */
        [DataMember(Name = "id", Order = 1)]
        public Guid clientId { get; set; }
        /* Api key, secret, given by the booking service */
        /* Used for signing toke with clientId and method */
        /* Thank privacy issue, have to add as private! */
        private Guid clientKey;
        /* Sytem time UTC timestamps, 1 = second */
        [DataMember(Name = "time", Order = 2)]
        public string systemTime { get; private set; }
        /* Hmac-SHA1 signed token, lower case */
        [DataMember(Name = "token", Order = 3)]
        public string clientToken { get; private set; }
        /* API method name for token signing */
        public string method { get; set; }

        /// <summary>
        /// Sets only id and key; method is null here, so GenerateClientToken throws until method is
        /// set.
        /// </summary>
        public ClientInfo(Guid clientId, Guid clientKey)
        {
            this.clientId = clientId;
            this.clientKey = clientKey;
        }
        /// <summary>
        /// Signs right away, which also fixes systemTime to the current second if none was given.
        /// </summary>
        public ClientInfo(Guid clientId, Guid clientKey, string method)
            : this(clientId, clientKey)
        {
            this.method = method;
            clientToken = GenerateClientToken();
        }

        /// <summary>
        /// The chained constructor already signed with the current time; the token is signed again
        /// so it matches the supplied systemTime.
        /// </summary>
        public ClientInfo(Guid clientId, Guid clientKey, string method, string systemTime)
            : this(clientId, clientKey, method)
        {
            this.systemTime = systemTime;
            clientToken = GenerateClientToken();
        }

        private byte[] ClientKeyAsByte()
        {
            // The key is used as the ASCII bytes of its "D" text form (36 characters, lower case
            // with hyphens), not the 16 raw Guid bytes.
            return Encoding.ASCII.GetBytes(clientKey.ToString());
        }

        private byte[] MessageAsByte(string Message)
        {
            return Encoding.ASCII.GetBytes(Message);
        }

        public void SetClientToken()
        {
            // Create the token
            clientToken = GenerateClientToken();
        }

        /// <summary>
        /// The token is the lower-case hex HMAC-SHA1 of systemTime + clientId + method, keyed by
        /// clientKey; for example "1517316432" + id + "GetCustomerData". It is 40 characters long.
        /// Changing systemTime or method afterwards needs a new token.
        /// </summary>
        public string GenerateClientToken()
        {
            // Guid is a value type, so this comparison is never true.
            if(clientId == null)
                throw new MissingValueException("clientId is missing!");
            if(method == null)
                throw new MissingValueException("method is missing!");
            /* Get system time if not set */
            if(systemTime == null)
                systemTime = ((ulong)(DateTime.UtcNow - new DateTime(1970, 1, 1)).TotalSeconds).ToString();

            /* Stick everything to a single string */
            var message = systemTime + clientId + method;

            /* Convert to bytes */
            byte[] Key = ClientKeyAsByte();
            // ASCII is enough because the time digits and Guid text are ASCII; a method name
            // outside ASCII would be signed as '?' bytes.
            byte[] Message = MessageAsByte(message);
            /* Create Hmac-SHA1 cryptographic method */
            HMACSHA1 hash = new HMACSHA1(Key);

            /* Sign the message */
            byte[] hashValue = hash.ComputeHash(Message);

            /* Conver it back to string and put all upper to lower case */
            string hmac = BitConverter.ToString(hashValue).Replace("-", string.Empty).ToLower();

            /* Return the signed token */
            return hmac;
        }

        /// <summary>
        /// method and clientKey are not DataMembers, so neither appears in the JSON.
        /// </summary>
        public string GetAsJson()
        {
            byte[] json = new byte[512];    // 512 bytes for JSON is should be enaght. 
            MemoryStream ms = new MemoryStream();
            DataContractJsonSerializer ser = new DataContractJsonSerializer(typeof(ClientInfo));
            ser.WriteObject(ms, this);
            json = ms.ToArray();
            string jsonAsString = Encoding.UTF8.GetString(json);
            return jsonAsString;
        }

        /// <summary>
        /// Checks only that values are present and the version matches; it does not recompute the
        /// token.
        /// </summary>
        public bool Verify()
        {
            // Check API version
            if(api != version)
                return false;
            // Check if ClientID is a valid Guid
            if(clientId == null)
                return false;
            // Check if clientToken value
            if(clientToken == null)
                return false;
            // Check that method name is not null
            if(method == null)
                return false;
            // Check if systemTime is not null
            if(systemTime == null)
                return false;
            return true;
        }
    }
}
