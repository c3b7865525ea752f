/*
 * Status block of a service reply, with the code kept as text.
 */
using System.Runtime.Serialization;

namespace PelnoVan
{
    [DataContract]
    public class HttpStatus
    {
        [DataMember(Order = 0)]
        public string code;
        [DataMember(Order = 1)]
        public string msg;
    }
}
