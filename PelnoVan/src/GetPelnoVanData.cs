/*
 * Sends customer and resource requests to one endpoint over HTTP POST and turns the replies into
 * response objects. Each AsString method verifies the request, writes its JSON and reads the whole
 * reply body. The matching method without that suffix parses that text with the response type's
 * SetAsJson. A request that fails Verify is never sent and yields null at both levels.
 */
using System;
using System.Net;
using System.Runtime.Serialization.Json;
using System.IO;

namespace PelnoVan
{
    public class GetPelnoVanData
    {
        /// <summary>
        /// Both request kinds use this endpoint; each call creates a fresh HttpWebRequest to it.
        /// </summary>
        Uri endPoint;
        public GetPelnoVanData(Uri url)
        {
            endPoint = url;
        }

        private bool VerifyCustomerReqest(CustomerDataRequest customerDataRequest)
        {
            if (!customerDataRequest.Verify())
                return false;
            return true;
        }

        public string GetCustomerDataAsString(CustomerDataRequest customerDataRequest)
        {
            string responseFromServer = null;

            // Verify covers the method name, every ClientInfo field the token needs, and a
            // non-empty customer list.
            if (VerifyCustomerReqest(customerDataRequest))
            {
                HttpWebRequest request = (HttpWebRequest)WebRequest.Create(endPoint);
                request.ContentType = "application/json";
                request.Method = "POST";

                // Disposing the writer closes the request stream, which must happen before
                // GetResponse is called; StreamWriter encodes the JSON as UTF-8.
                using (var streamWriter = new StreamWriter(request.GetRequestStream()))
                {
                    string json = customerDataRequest.GetAsJson();
                    streamWriter.Write(json);
                }

                // HttpWebRequest throws WebException for error status codes, so those never reach
                // the read below.
                HttpWebResponse response = (HttpWebResponse)request.GetResponse();

                using (var streamReader = new StreamReader(response.GetResponseStream()))
                {
                    responseFromServer = streamReader.ReadToEnd();
                }
            }
            return responseFromServer;
        }

        public CustomerDataResponse GetCustomerData(CustomerDataRequest customerDataRequest)
        {
            string s = GetCustomerDataAsString(customerDataRequest);
            CustomerDataResponse obj = null;
            // Null means the request failed Verify; an empty body is handled the same way, and no
            // parse is attempted.
            if (!string.IsNullOrEmpty(s))
            {
                obj = CustomerDataResponse.SetAsJson(s);
            }
            return obj;
        }// ...... End. Customer...................



        private bool VerifyResourceReqest(ResourceDataRequest resourceDataRequest)
        {
            if(!resourceDataRequest.Verify())
                return false;
            return true;
        }

        public string GetResourceDataAsString(ResourceDataRequest resourceDataRequest)
        {
            string responseFromServer = null;

            if(VerifyResourceReqest(resourceDataRequest))
            {
                HttpWebRequest request = (HttpWebRequest)WebRequest.Create(endPoint);
                request.ContentType = "application/json";
                request.Method = "POST";

                using(var streamWriter = new StreamWriter(request.GetRequestStream()))
                {
                    string json = resourceDataRequest.GetAsJson();
                    streamWriter.Write(json);
                }

                HttpWebResponse response = (HttpWebResponse)request.GetResponse();

                using (var streamReader = new StreamReader(response.GetResponseStream()))
                {
                    responseFromServer = streamReader.ReadToEnd();
                }
            }
            return responseFromServer;
        }

        public ResourceDataResponse GetResourceData(ResourceDataRequest resourceDataRequest)
        {
            // Same flow as GetCustomerData, with ResourceDataResponse as the parse target.
            string s = GetResourceDataAsString(resourceDataRequest);
            ResourceDataResponse obj = null;
            if(!string.IsNullOrEmpty(s))
            {
                obj = ResourceDataResponse.SetAsJson(s);
            }
            return obj;
        }
    }
}
