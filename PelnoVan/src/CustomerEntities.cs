/*
 * Builds the JSON body for a GetCustomerData call: CustomerDataRequest pairs a signed ClientInfo
 * with a Customers payload that lists customer Guids. The signing ClientInfo is created first, so
 * the token covers the method name and the time at construction. GetPelnoVanData sends the request
 * only if Verify passes, and GetAsJson produces the text it posts.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Runtime.Serialization;
using System.Runtime.Serialization.Json;
using System.IO;

namespace PelnoVan
{
    [DataContract]
    public class Customers
    {
        /// <summary>
        /// Serialized as the "customers" array inside "payload"; a request with an empty list fails
        /// Verify.
        /// </summary>
        [DataMember(Order = 0)]
        public List<Guid> customers { get; private set; }
        public Customers()
        {
            customers = new List<Guid>();
        }
    }

    [DataContract]
    public class CustomerDataRequest
    {
        /* Method name */
        [DataMember(Order = 0)]
        public string method = methodName;
        const string methodName = "GetCustomerData";
        /* Client information */
        [DataMember(Order = 1)]
        public ClientInfo client { get; private set; }
        /* Resources required by user */
        [DataMember(Order = 2)]
        public Customers payload { get; private set; }

        public CustomerDataRequest(Guid clientId, Guid clientKey)
        {
            // Field initializers run before the constructor body, so this.method already holds
            // "GetCustomerData" here, and the token is signed over it with the current UTC
            // seconds.
            client = new ClientInfo(clientId, clientKey, this.method);
            payload = new Customers();
        }

        public CustomerDataRequest(Guid clientId, Guid clientKey, Guid customer)
            : this(clientId, clientKey)
        {
            payload.customers.Add(customer);
        }

        /// <summary>
        /// The given ClientInfo is used as it is, so its token and method are whatever it was built
        /// with.
        /// </summary>
        public CustomerDataRequest(ClientInfo clientInfo, Guid customer)
        {
            client = clientInfo;
            payload = new Customers();
            payload.customers.Add(customer);
        }

        /// <summary>
        /// new Guid throws on a null or malformed id string before any request is built.
        /// </summary>
        public CustomerDataRequest(String clientId, Guid clientKey, Guid customer)
            : this(new Guid(clientId), clientKey)
        {
            payload.customers.Add(customer);
        }

        public string GetAsJson()
        {
            /* 1KB garanty should be enaght */
            byte[] json = new byte[1024];
            MemoryStream ms = new MemoryStream();
            DataContractJsonSerializer ser = new DataContractJsonSerializer(typeof(CustomerDataRequest));
            ser.WriteObject(ms, this);
            json = ms.ToArray();
            string jsonAsString = Encoding.UTF8.GetString(json);
            return jsonAsString;
        }

        public bool Verify()
        {
            /* Check that method is GetCustomerData */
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
            /* Check that payload contain at least one customer guid */
            if(payload.customers.Count < 1)
                return false;
            return true;
        }
    }

}
