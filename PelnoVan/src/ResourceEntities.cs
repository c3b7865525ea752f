/*
 * Builds the GetResourceData request and decodes its reply. ResourceDataRequest joins a signed
 * ClientInfo with a ResourceRequestPayload that holds the time window and the resource Guids. Its
 * Verify checks both parts, and GetAsJson gives the text GetPelnoVanData posts. On the way back,
 * ResourceDataResponse.SetAsJson fills ResourceList with ResourceResponse events. Every timestamp
 * is sent as a string in the pattern yyyy-MM-dd HH:mm:ss and stored internally as a DateTime.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Runtime.Serialization;
using System.Runtime.Serialization.Json;
using System.IO;
using System.Globalization;

namespace PelnoVan
{
    [DataContract]
    public class ResourceRequestPayload
    {
        [DataMember(Order = 0)]
        public string dateFormat { get; private set; }
        /// <summary>
        /// The string property is what gets serialized; the DateTime behind it is private, so
        /// setting start is the only way to fill it.
        /// </summary>
        [DataMember(Order = 1)]
        public string start
        {
            get
            {
                // Until start is set, Start is default DateTime, so this returns DateTime.MinValue
                // in the pattern rather than null.
                return Start.ToString("yyyy-MM-dd HH:mm:ss");
            }
            set
            {
                // ParseExact needs the exact pattern, with two-digit 24-hour hours and seconds; a
                // value with a T separator or no seconds throws FormatException, and a null value
                // throws ArgumentNullException.
                Start = DateTime.ParseExact(value, "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
            }
        }
        private DateTime Start;
        [DataMember(Order = 2)]
        public string end
        {
            get
            {
                return End.ToString("yyyy-MM-dd HH:mm:ss");
            }
            set
            {
                End = DateTime.ParseExact(value, "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
            }
        }
        private DateTime End;
        [DataMember(Order = 3)]
        public List<Guid> resources { get; private set; }
        /// <summary>
        /// Defaults to "string", the only dateFormat Verify accepts; any other value makes the
        /// request fail Verify.
        /// </summary>
        public ResourceRequestPayload(string format = "string")
        {
            dateFormat = format;
            resources = new List<Guid>();
        }
        /// <summary>
        /// Duplicates are not filtered, so adding a Guid twice sends it twice.
        /// </summary>
        public void AddResource(Guid resource)
        {
            resources.Add(resource);
        }

        public bool Verify()
        {
            if(dateFormat == null)
                return false;
            if(dateFormat != "string")  // currently always string.
                return false;
            if(start == null)
                return false;
            if(end == null)
                return false;
            // A payload without resources fails, so AddResource must be called at least once
            // before sending.
            if(resources == null)
                return false;
            // Check that the resources list is not 0 or below
            if(resources.Count < 1)
                return false;
            return true;
        }
    }

    [DataContract]
    public class ResourceDataRequest // "Input request"
    {
        /// <summary>
        /// The field initializer sets the method name, and Verify rejects any other value.
        /// </summary>
        [DataMember(Order = 0)]
        public string method = methodName;
        // Name of the method (we do have only one)
        const string methodName = "GetResourceData";
        [DataMember(Order = 1)]
        public ClientInfo client { get; private set; }
        [DataMember(Order = 2)]
        public ResourceRequestPayload payload { get; private set; }

        public ResourceDataRequest(Guid clientId, Guid clientKey)
        {
            // this.method already holds "GetResourceData" from its initializer, so at this point
            // the token is signed over it and the current UTC seconds.
            client = new ClientInfo(clientId, clientKey, this.method);
            payload = new ResourceRequestPayload("string");
        }

        /// <summary>
        /// The chained constructor first builds the signed client and a default payload. The given
        /// payload then replaces the default and is kept by reference, so later changes to it
        /// appear in GetAsJson output.
        /// </summary>
        public ResourceDataRequest(Guid clientId, Guid clientKey, ResourceRequestPayload resource)
            : this(clientId, clientKey)
        {
            payload = resource;
        }

        public string GetAsJson()
        {
            /* 1KB garanty should be enaght */
            byte[] json = new byte[1024];
            MemoryStream ms = new MemoryStream();
            DataContractJsonSerializer ser = new DataContractJsonSerializer(typeof(ResourceDataRequest));
            ser.WriteObject(ms, this);
            json = ms.ToArray();
            string jsonAsString = Encoding.UTF8.GetString(json);
            return jsonAsString;
        }

        /// <summary>
        /// Fails on a changed method name, on any missing ClientInfo field, or on a payload that
        /// fails its own Verify.
        /// </summary>
        public bool Verify()
        {
            /* Check that method is GetResourceData */
            if(method != methodName)
                return false;
            /* Check tat client is not null */
            if(client == null)
                return false;
            if(!client.Verify())
                return false;
            /* Check that payload is not null */
            if(payload == null)
                return false;
            if(!payload.Verify())
                return false;
            return true;
        }
    }

    /* RawData.ResourceData.list[] */
    // Example list[]
    /*
     * "list":[{
                "resource":"fb4be295-7655-4da8-b977-d7bdcf3bc3ff",
                "id":"80874008-7310-4e7f-8ee0-5d2e455368b5",
                "start":"2018-01-14 08:20:00",
                "end":"2018-01-14 08:50:00",
                "created":"2018-09-20 14:55:22",
                "signature":"fhdsiufhds873",
                "bell_program_id":"static_program_3",
                "title":"Uthyrning"},
                {
                "resource":"fb4be295-7655-4da8-b977-d7bdcf3bc3ff",
                "id":"d1d51a7f-0bb8-4c3d-a3e1-e49bf9909b13",
                "start":"2018-01-14 09:00:00",
                "end":"2018-01-14 09:30:00",
                "created":"2018-05-30 10:11:43",
                "signature":"oidsaiodhsa9878",
                "bell_program_id":"static_program_3",
                "title":"Uthyrning"
                },
                ...] */
    [DataContract]
    public class ResourceResponse
    {
        // Unique resource ID (GUID)
        [DataMember(Order = 0)]
        Guid resource;   // never used
        // Unique eveny ID (GUID)
        [DataMember(Order = 1)]
        Guid id;        // never used

        // Event start time
        // '%Y-%m-%d %H:%M:%S' format.
        [DataMember(Order = 2)]
        public string start
        {
            get
            {
                // An event with no start in the JSON leaves Start at its default, so this getter
                // still returns formatted text.
                return Start.ToString("yyyy-MM-dd HH:mm:ss");
            }
            set
            {
                // Runs during deserialization; a start that does not match the exact pattern makes
                // ReadObject throw, which fails the whole reply.
                Start = DateTime.ParseExact(value, "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
            }
        }
        private DateTime Start;

        // Event end time
        // '%Y-%m-%d %H:%M:%S' format.
        [DataMember(Order = 3)]
        public string end
        {
            get
            {
                return End.ToString("yyyy-MM-dd HH:mm:ss");
            }
            set
            {
                End = DateTime.ParseExact(value, "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
            }
        }
        private DateTime End;

        /// <summary>
        /// created uses the same pattern and parse rules as start and end.
        /// </summary>
        [DataMember(Order = 4)]
        public string created
        {
            get
            {
                return Created.ToString("yyyy-MM-dd HH:mm:ss");
            }
            set
            {
                Created = DateTime.ParseExact(value, "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
            }
        }
        private DateTime Created;

        // Event signature used for verification that this event is from the booking service
        [DataMember(Order = 5)]
        public string signature;
        // Unique bell program ID, used to identify wish bell program (except start, pause, end, stop)
        [DataMember(Order = 6)]
        public string bell_program_id;
        // Event title eg. "Uthyrning"
        [DataMember(Order = 7)]
        public string title;
    }
    // ResourceDataResponse.payload.list
    [DataContract]
    public class ResourceList
    {
        /// <summary>
        /// Mapped to the "list" array under payload; it is null if the reply has no list key.
        /// </summary>
        [DataMember(Order = 0)]
        public List<ResourceResponse> list;
    }

    /* {"status":{"code":"200","msg":"OK"},
       "server":{"api":"1.1.12","time":1517316432},
       "payload":{"list":[...]}} */
    [DataContract]
    public class ResourceDataResponse /* Raw outbut from server */
    {
        /* Status for the request */
        [DataMember(Order = 0)]
        public HttpStatus status;
        /* Server response */
        [DataMember(Order = 1)]
        public Server server;
        /* Payload contain the requested resource or event data */
        [DataMember(Order = 2)]
        public ResourceList payload;

        private static MemoryStream GetStream(string s)
        {
            return new MemoryStream(Encoding.UTF8.GetBytes(s));
        }
        /// <summary>
        /// Deserializes the whole reply in one pass; members absent from the JSON keep default
        /// values, so status, server or payload can be null.
        /// </summary>
        public static ResourceDataResponse SetAsJson(string s)
        {
            using (var stream = GetStream(s))
            {
                DataContractJsonSerializer ser = new DataContractJsonSerializer(typeof(ResourceDataResponse));
                ResourceDataResponse obj = (ResourceDataResponse)ser.ReadObject(stream);
                return obj;
            }
        }
    }
}
