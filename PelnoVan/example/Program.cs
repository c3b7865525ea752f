// Example: asks a booking service for customers and for the bookings of resources in a time range.
// Usage: mono PelnoVanExample.exe ENDPOINT CLIENTID CLIENTKEY CUSTOMER[,CUSTOMER] RESOURCE[,RESOURCE] START END
// START and END as "yyyy-MM-dd HH:mm:ss"; an empty list fails Verify, so nothing is sent and null is printed.
using System;
using System.Linq;
using PelnoVan;

class Program
{
    static Guid[] Ids(string s)
    {
        return s.Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries).Select(x => new Guid(x)).ToArray();
    }

    static void Main(string[] args)
    {
        var service = new GetPelnoVanData(new Uri(args[0]));
        Guid clientId = new Guid(args[1]), clientKey = new Guid(args[2]);

        var customerRequest = new CustomerDataRequest(clientId, clientKey);
        customerRequest.payload.customers.AddRange(Ids(args[3]));
        CustomerDataResponse customers = service.GetCustomerData(customerRequest);
        if (customers == null)
            Console.WriteLine("GetCustomerData: null");
        else
        {
            Console.WriteLine("GetCustomerData: {0} {1}, server api {2}, time {3}", customers.status.code, customers.status.msg, customers.server.api, customers.server.time);
            foreach (var c in customers.payload.customers)
            {
                Console.WriteLine("  customer {0} {1}", c.id, c.name);
                foreach (var r in c.resources)
                    Console.WriteLine("    resource {0} {1} {2}", r.id, r.type, r.name);
            }
        }

        var payload = new ResourceRequestPayload { start = args[5], end = args[6] };
        foreach (Guid r in Ids(args[4]))
            payload.AddResource(r);
        ResourceDataResponse bookings = service.GetResourceData(new ResourceDataRequest(clientId, clientKey, payload));
        if (bookings == null)
            Console.WriteLine("GetResourceData: null");
        else
        {
            Console.WriteLine("GetResourceData: {0} {1}, server api {2}, time {3}", bookings.status.code, bookings.status.msg, bookings.server.api, bookings.server.time);
            foreach (var b in bookings.payload.list)
                Console.WriteLine("  {0} - {1} {2} ({3}) created {4} signature {5}", b.start, b.end, b.title, b.bell_program_id, b.created, b.signature);
        }
    }
}
