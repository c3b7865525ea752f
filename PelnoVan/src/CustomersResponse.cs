/*
 * Holds the decoded reply to a GetCustomerData call. SetAsJson reads UTF-8 JSON with
 * DataContractJsonSerializer into CustomerDataResponse, whose payload nests CustomerList,
 * CustomersResponse and CustomerResources. JSON keys must match the field names exactly.
 */
using System;
using System.Collections.Generic;
using System.Runtime.Serialization;
using System.Runtime.Serialization.Json;
using System.Text;
using System.IO;

namespace PelnoVan
{
    /* CustomerDataResponse.payload.customerList[].resources[] */
    [DataContract]
    public class CustomerResources
    {
        /// <summary>
        /// Parsed as a Guid, so a non-Guid value makes ReadObject throw; the customer-level id
        /// stays a plain string.
        /// </summary>
        [DataMember(Order = 0)]
        public Guid id;
        [DataMember(Order = 1)]
        public string type;
        [DataMember(Order = 2)]
        public string name;
    }
    /* CustomerDataResponse.payload.customers */
    [DataContract]
    public class CustomersResponse
    {
        [DataMember(Order = 0)]
        public string id;
        [DataMember(Order = 1)]
        public string name;
        [DataMember(Order = 2)]
        public List<CustomerResources> resources;
    }
    /* CustomerDataResponse list */
    [DataContract]
    public class CustomerList
    {
        [DataMember(Order = 0)]
        public List<CustomersResponse> customers;
    }

    [DataContract]
    public class CustomerDataResponse
    {
        [DataMember(Order = 0)]
        public HttpStatus status;
        [DataMember(Order = 1)]
        public Server server;
        [DataMember(Order = 2)]
        public CustomerList payload;

        private static MemoryStream GetStream(string s)
        {
            return new MemoryStream(Encoding.UTF8.GetBytes(s));
        }
        /// <summary>
        /// The serializer does not run constructors, so any member missing from the JSON stays
        /// null, for example payload when the server omits it.
        /// </summary>
        public static CustomerDataResponse SetAsJson(string s)
        {
            using(var stream = GetStream(s))
            {
                DataContractJsonSerializer ser = new DataContractJsonSerializer(typeof(CustomerDataResponse));
                CustomerDataResponse obj = (CustomerDataResponse)ser.ReadObject(stream);
                return obj;
            }
        }
    }
}
