/*
 * Server block of a service reply: its API version and time, as text.
 */
using System.Runtime.Serialization;

namespace PelnoVan
{
    [DataContract]
    public class Server
    {
        [DataMember(Order = 0)]
        public string api;
        [DataMember(Order = 1)]
        public string time;
    }
}
