/*
 * Sends one client log record as JSON, with an apikey header, to a remote notifications endpoint
 * and turns the HTTP result into a Status.
 */
using System.Net;
using RestSharp;

namespace MilaLia.Core.Ext
{
    public class LogClientesManager
    {
        public class Data
        {
            public int BdItem { get; set; }

            public string App { get; set; }

            public string Cliente { get; set; }

            public string NIFCliente { get; set; }

            public string Tipo { get; set; }

            public string Content { get; set; }
        }

        public class Status
        {
            public bool ok { get; set; }

            public string msg { get; set; }
        }

        private const string endPoint = "/api/notifications/log";
        private const string apikey = "YOUR_API_KEY";

        public static Status SendLogClientes(int bdItem, string appName, string cliente, 
            string nifCliente, string tipo, string content)
        {
            // Each parameter maps one to one onto Data, which becomes the JSON request body.
            var pkg = new Data
            {
                BdItem = bdItem,
                App = appName,
                Cliente = cliente,
                NIFCliente = nifCliente,
                Tipo = tipo,
                Content = content
            };

            var cli = new RestClient("https://support.example/");

            var req = new RestRequest(endPoint, Method.POST);
            req.AddHeader("apikey", apikey);
            req.AddJsonBody(pkg);

            var resp = cli.Execute(req);

            // Only HTTP 200 counts as success and the response body is never read; any other
            // status code gives ok false with a fixed message.
            if (resp.StatusCode == HttpStatusCode.OK)
                return new Status
                {
                    ok = true
                };

            return new Status
            {
                ok = false,
                msg = "Não foi possível enviar o log."
            };
        }
    }
}
