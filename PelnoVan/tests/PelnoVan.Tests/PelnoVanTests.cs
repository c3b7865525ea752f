/*
 * Tests the PelnoVan client library with fixed ids, a fixed key and a fixed time, so the expected
 * token and JSON are constant. The tests cover token signing, the key order of serialized
 * requests, invalid requests being refused before any network call, parsing of reply JSON, and a
 * full round trip. The round trip runs against PelnoVanService, which is started as a separate
 * mono process on a free loopback port and killed afterwards.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text.RegularExpressions;
using PelnoVan;
using Xunit;

public class PelnoVanTests
{
    /// <summary>
    /// The client id and key feed the token HMAC; the customer and resource ids are the ones the
    /// round-trip test expects to find in the service's data file.
    /// </summary>
    static readonly Guid Id = new Guid("6f1c2d3e-0a4b-4c5d-8e9f-112233445566");
    static readonly Guid Key = new Guid("0b7e4c1a-9d2f-4e83-a5b6-c7d8e9f0a1b2");
    static readonly Guid Customer = new Guid("a1000000-0000-4000-8000-000000000001");
    static readonly Guid Resource = new Guid("fb4be295-7655-4da8-b977-d7bdcf3bc3ff");
    // openssl dgst -sha1 -hmac 0b7e4c1a-9d2f-4e83-a5b6-c7d8e9f0a1b2 over "1517316432" + Id + "GetCustomerData"
    const string Token = "398307c3ed9b877bdfe2bed79edffcc08cf6ffd7";

    static int FreePort()
    {
        // Port 0 makes the OS assign a free port. Stopping the listener releases it again, so the
        // caller reuses the number for its own listener or for an address where nothing listens.
        var l = new TcpListener(IPAddress.Loopback, 0);
        l.Start();
        int port = ((IPEndPoint)l.LocalEndpoint).Port;
        l.Stop();
        return port;
    }

    static ResourceRequestPayload Payload(params Guid[] resources)
    {
        // Object-initializer construction leaves dateFormat at its default, which the
        // serialization test expects to be written as "string".
        var payload = new ResourceRequestPayload { start = "2018-01-14 00:00:00", end = "2018-01-14 23:59:59" };
        foreach (Guid r in resources)
            payload.AddResource(r);
        return payload;
    }

    [Fact]
    public void TokenIsHmacSha1OfTimeIdAndMethod()
    {
        // With the time passed in explicitly, the token depends only on time, id, method and key,
        // so it must equal the precomputed hex digest.
        Assert.Equal(Token, new ClientInfo(Id, Key, "GetCustomerData", "1517316432").clientToken);
    }

    [Fact]
    public void RequestsWriteTheirFieldsInOrder()
    {
        var client = new ClientInfo(Id, Key, "GetCustomerData", "1517316432");
        // The exact string pins both key order and nesting: method, then client with api, id, time
        // and token, then payload with the customer list.
        Assert.Equal("{\"method\":\"GetCustomerData\",\"client\":{\"api\":\"1.1.13\",\"id\":\"" + Id + "\",\"time\":\"1517316432\",\"token\":\"" + Token +
            "\"},\"payload\":{\"customers\":[\"" + Customer + "\"]}}", new CustomerDataRequest(client, Customer).GetAsJson());
        string json = new ResourceDataRequest(Id, Key, Payload(Resource)).GetAsJson();
        // The regex captures every quoted word followed by a colon, giving all JSON keys in
        // written order, nested ones included, so one string checks the order at every level.
        Assert.Equal("method client api id time token payload dateFormat start end resources",
            string.Join(" ", Regex.Matches(json, "\"(\\w+)\":").Cast<Match>().Select(m => m.Groups[1].Value)));
        Assert.Contains("\"dateFormat\":\"string\",\"start\":\"2018-01-14 00:00:00\",\"end\":\"2018-01-14 23:59:59\",\"resources\":[\"" + Resource + "\"]", json);
    }

    [Fact]
    public void InvalidRequestsSendNothingAndReturnNull()
    {
        // Nothing listens here, so a request that is sent throws
        var nowhere = new GetPelnoVanData(new Uri("http://127.0.0.1:" + FreePort() + "/"));
        // This request is valid, so it is actually sent, and the refused connection surfaces as
        // WebException. That shows any null below comes from refusing before sending, not from the
        // network.
        Assert.Throws<WebException>(() => nowhere.GetCustomerData(new CustomerDataRequest(Id, Key, Customer)));
        // No customers listed.
        Assert.Null(nowhere.GetCustomerData(new CustomerDataRequest(Id, Key)));
        // A ClientInfo built with only id and key, without a method name, also yields null instead
        // of an attempt to send.
        Assert.Null(nowhere.GetCustomerData(new CustomerDataRequest(new ClientInfo(Id, Key), Customer)));
        var oldApi = new CustomerDataRequest(Id, Key, Customer);
        // Only api "1.1.13" passes; lowering the version after construction is enough to make the
        // request rejected.
        oldApi.client.api = "1.1.12";
        Assert.Null(nowhere.GetCustomerData(oldApi));
        // A payload with dateFormat "unix" is refused even with a resource present.
        var unixFormat = new ResourceRequestPayload("unix");
        unixFormat.AddResource(Resource);
        Assert.Null(nowhere.GetResourceData(new ResourceDataRequest(Id, Key, unixFormat)));
        // Payload() with no arguments gives an empty resource list.
        Assert.Null(nowhere.GetResourceData(new ResourceDataRequest(Id, Key, Payload())));
    }

    [Fact]
    public void RepliesAreParsed()
    {
        // Status code and server time are JSON strings here, and they come back unchanged as the
        // same text.
        var customers = CustomerDataResponse.SetAsJson("{\"status\":{\"code\":\"200\",\"msg\":\"OK\"},\"server\":{\"api\":\"1.1.13\",\"time\":\"1517316432\"}," +
            "\"payload\":{\"customers\":[{\"id\":\"" + Customer + "\",\"name\":\"Nordby Kirke\",\"resources\":[{\"id\":\"" + Resource + "\",\"type\":\"church\",\"name\":\"Kirken\"}]}]}}");
        Assert.Equal("200 OK 1.1.13 1517316432", string.Join(" ", customers.status.code, customers.status.msg, customers.server.api, customers.server.time));
        CustomersResponse customer = Assert.Single(customers.payload.customers);
        CustomerResources resource = Assert.Single(customer.resources);
        Assert.Equal(Customer + " Nordby Kirke " + Resource + " church Kirken", string.Join(" ", customer.id, customer.name, resource.id, resource.type, resource.name));

        var bookings = ResourceDataResponse.SetAsJson("{\"status\":{\"code\":\"200\",\"msg\":\"OK\"},\"server\":{\"api\":\"1.1.13\",\"time\":\"1517316432\"}," +
            "\"payload\":{\"list\":[{\"resource\":\"" + Resource + "\",\"id\":\"80874008-7310-4e7f-8ee0-5d2e455368b5\",\"start\":\"2018-01-14 08:20:00\"," +
            "\"end\":\"2018-01-14 08:50:00\",\"created\":\"2018-09-20 14:55:22\",\"signature\":\"fhdsiufhds873\",\"bell_program_id\":\"static_program_3\",\"title\":\"Uthyrning\"}]}}");
        ResourceResponse b = Assert.Single(bookings.payload.list);
        Assert.Equal("2018-01-14 08:20:00|2018-01-14 08:50:00|2018-09-20 14:55:22|fhdsiufhds873|static_program_3|Uthyrning",
            string.Join("|", b.start, b.end, b.created, b.signature, b.bell_program_id, b.title));
    }

    [Fact]
    public void RoundTripThroughTheStandIn()
    {
        int port = FreePort();
        string exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PelnoVanService.exe");
        // Standard output is redirected so the test can wait for the service's first line.
        var stub = Process.Start(new ProcessStartInfo("mono", "\"" + exe + "\" " + port) { UseShellExecute = false, RedirectStandardOutput = true });
        try
        {
            // The service prints this line only after its listener has started, so reading it
            // blocks until requests can be served.
            Assert.StartsWith("PelnoVanService listening", stub.StandardOutput.ReadLine());
            var service = new GetPelnoVanData(new Uri("http://127.0.0.1:" + port + "/"));
            var request = new CustomerDataRequest(Id, Key, Customer);
            request.payload.customers.Add(new Guid("a1000000-0000-4000-8000-000000000002"));
            // Names come back in data-file order, and only for the two asked-for customers.
            Assert.Equal(new[] { "Nordby Kirke", "Sønderby Sogn" }, service.GetCustomerData(request).payload.customers.Select(c => c.name));
            var bookings = service.GetResourceData(new ResourceDataRequest(Id, Key, Payload(Resource, new Guid("b2000000-0000-4000-8000-000000000002"))));
            // Bookings of two resources come back, filtered to the payload's start–end day.
            Assert.Equal(new[] { "2018-01-14 08:20:00 Gudstjeneste", "2018-01-14 13:00:00 Bryllup" }, bookings.payload.list.Select(b => b.start + " " + b.title));
            // A random key produces a wrong token; the service answers 403, and the library raises
            // that as WebException.
            Assert.Throws<WebException>(() => service.GetCustomerData(new CustomerDataRequest(Id, Guid.NewGuid(), Customer)));
        }
        finally
        {
            // The service loops forever, so it must be killed in every case, including a failed
            // assertion.
            if (!stub.HasExited)
                stub.Kill();
        }
    }
}
