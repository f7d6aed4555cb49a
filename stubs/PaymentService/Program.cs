// STAND-IN, not the real payment service. The outside card-payment server can't be had here, so
// this small HTTP server answers the SOAP requests of the OBMENO_WebService clients (001, and
// 002's copy) on 127.0.0.1, keeping terminals from terminals.txt and transactions in memory.
// It takes no payment: every transaction it records stays unpaid.
using System;
using System.Collections.Generic;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml;
using System.Xml.Linq;

namespace PaymentService
{
    public static class Program
    {
        const int Success = 0, BadTerminal = 1, UnknownTransaction = 2, BadAmount = 3, UnknownOPcode = 4,
            BadZip = 5, UnknownLink = 6, UnknownToken = 7;

        static readonly Dictionary<int, string> Descriptions = new Dictionary<int, string>
        {
            { Success, "Success" },
            { BadTerminal, "Wrong terminal number or password" },
            { UnknownTransaction, "Unknown transaction" },
            { BadAmount, "The amount must be above zero" },
            { UnknownOPcode, "Unknown OPcode" },
            { BadZip, "The ZIP file can't be read" },
            { UnknownLink, "Unknown download link" },
            { UnknownToken, "Unknown token" },
        };

        static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        const string ServicePath = "/wsdev2/obmeno_webservice.asmx";

        class Terminal { public string Password, Name, Email; }

        class Transaction
        {
            public string Terminal, MerchantNote = "", ClientNote = "", ClientEmail = "";
            public bool Acknowledged, Transmitted;
            public Dictionary<string, string> Fields = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            public List<string> Requests = new List<string>();

            public string Field(string name)
            {
                string value;
                return Fields.TryGetValue(name, out value) ? value : "";
            }

            public string Status
            {
                get { return "Unpaid" + (Acknowledged ? ", acknowledged" : "") + (Transmitted ? ", transmitted" : ""); }
            }
        }

        /// <summary>One request: its input elements and its outputs, by name.</summary>
        class Call
        {
            public string TerminalNum, BaseUrl;
            public Dictionary<string, string> Input;
            public Dictionary<string, object> Output = new Dictionary<string, object>();

            public string In(string name)
            {
                string value;
                return Input.TryGetValue(name, out value) ? value : "";
            }

            public void Out(string name, object value) { Output[name] = value; }

            /// <summary>The transaction of this call's terminal under the ID element given, or null.</summary>
            public Transaction Find(string idElement)
            {
                Transaction t;
                return transactions.TryGetValue(In(idElement), out t) && t.Terminal == TerminalNum ? t : null;
            }

            public Transaction NewTransaction(string idElement)
            {
                var id = Guid.NewGuid().ToString("N");
                var t = new Transaction { Terminal = TerminalNum };
                transactions[id] = t;
                Out(idElement, id);
                return t;
            }

            /// <summary>Stores every request element but the terminal's credentials on the transaction.</summary>
            public void Record(Transaction t)
            {
                foreach (var field in Input)
                    if (field.Key != "TerminalNUM" && field.Key != "TerminalNum" && !field.Key.EndsWith("Password"))
                        t.Fields[field.Key] = field.Value;
            }
        }

        static Dictionary<string, Terminal> terminals;
        static readonly Dictionary<string, Transaction> transactions = new Dictionary<string, Transaction>();
        static readonly Dictionary<string, string> tokens = new Dictionary<string, string>();
        static readonly Dictionary<string, string> links = new Dictionary<string, string>();

        static int CardRequest(Call c, bool answer)
        {
            var t = c.Find("TransactionID");
            if (t == null) return UnknownTransaction;
            if (XmlConvert.ToDouble(c.In("TransSum")) <= 0) return BadAmount;
            c.Record(t);
            if (answer) Notes(c, t);
            return Success;
        }

        static void Notes(Call c, Transaction t)
        {
            c.Out("Answer", t.Status);
            c.Out("MerchantNote", t.MerchantNote);
            c.Out("ClientNote", t.ClientNote);
        }

        static int WithTransaction(Call c, string idElement, Action<Transaction> action)
        {
            var t = c.Find(idElement);
            if (t == null) return UnknownTransaction;
            action(t);
            return Success;
        }

        /// <summary>
        /// The ByRef parameters of each operation that has any, in the clients' order. The answer holds
        /// each of them: the value the operation gave, else the value the request sent.
        /// </summary>
        static readonly Dictionary<string, string[]> ByRef = new Dictionary<string, string[]>
        {
            { "OBMENO_CC_Transaction", new[] { "Answer", "MerchantNote", "ClientNote" } },
            { "OBMENO_GetTransactionResults", new[] { "Answer", "MerchantNote", "ClientNote" } },
            { "OBMENO_GetMultiTransactionResults", new[] { "Answer" } },
            { "OBMENO_GetTransactionID", new[] { "TransactionID" } },
            { "OBMENO_GetErrorDescription", new[] { "ErrorDesc" } },
            { "OBMENO_GetTerminalInfo", new[] { "Terminal_Name", "Terminal_Email" } },
            { "OBMENO_TokenHandler", new[] { "TokenSTR" } },
            { "OBMENO_Redirect_GetTransID", new[] { "TransSUM", "TransID" } },
            { "OBMENO_Redirect_GetTransResult", new[] { "TransResult" } },
            { "OBMENO_GetTerminalDB", new[] { "DownloadLink" } },
        };

        static readonly Dictionary<string, Func<Call, int>> Operations = new Dictionary<string, Func<Call, int>>
        {
            { "OBMENO_Ping", c => Success },
            { "OBMENO_GetTransactionID", c => { c.NewTransaction("TransactionID"); return Success; } },
            { "OBMENO_PutTransactionRequest", c => CardRequest(c, false) },
            { "OBMENO_CC_Transaction", c => CardRequest(c, true) },
            { "OBMENO_GetTransactionResults", c => WithTransaction(c, "TransactionID", t => Notes(c, t)) },
            { "OBMENO_SendNotes", c => WithTransaction(c, "TransactionID", t =>
                {
                    t.MerchantNote = c.In("MerchantNote");
                    t.ClientNote = c.In("ClientNote");
                    t.ClientEmail = c.In("ClientEmail");
                }) },
            { "OBMENO_PutTransactionAcknowledge", c => WithTransaction(c, "TransactionID", t => t.Acknowledged = true) },
            { "OBMENO_Transmit", c => WithTransaction(c, "TransID", t => t.Transmitted = true) },
            { "OBMENO_PutMultiTransactionRequest", c => WithTransaction(c, "TransactionID", t => t.Requests.AddRange(Lines(c.In("RequestBuffer")))) },
            { "OBMENO_PutMultiTransactionRequestZIP", c =>
                {
                    var t = c.Find("TransactionID");
                    if (t == null) return UnknownTransaction;
                    var lines = new List<string>();
                    try
                    {
                        using (var zip = new ZipArchive(new MemoryStream(Convert.FromBase64String(c.In("ZipFile")))))
                            foreach (var entry in zip.Entries)
                                using (var reader = new StreamReader(entry.Open()))
                                    lines.AddRange(Lines(reader.ReadToEnd()));
                    }
                    catch (Exception e) when (e is InvalidDataException || e is FormatException)
                    {
                        return BadZip;
                    }
                    t.Requests.AddRange(lines);
                    return Success;
                } },
            { "OBMENO_GetMultiTransactionResults", c => WithTransaction(c, "TransactionID", t =>
                c.Out("Answer", string.Join("\n", t.Requests.Select(r => r + "\t" + t.Status)))) },
            { "OBMENO_GetErrorDescription", c =>
                {
                    int code;
                    string text;
                    c.Out("ErrorDesc", int.TryParse(c.In("ErrorCode"), out code) && Descriptions.TryGetValue(code, out text) ? text : "Unknown error code");
                    return Success;
                } },
            { "OBMENO_GetTerminalInfo", c =>
                {
                    c.Out("Terminal_Name", terminals[c.TerminalNum].Name);
                    c.Out("Terminal_Email", terminals[c.TerminalNum].Email);
                    return Success;
                } },
            { "OBMENO_TokenHandler", c =>
                {
                    string token = c.In("TokenSTR"), owner;
                    switch (XmlConvert.ToInt32(c.In("OPcode")))
                    {
                        case 1:
                            token = "TKN" + Guid.NewGuid().ToString("N");
                            tokens[token] = c.TerminalNum;
                            break;
                        case 2:
                            if (!tokens.TryGetValue(token, out owner) || owner != c.TerminalNum) return UnknownToken;
                            tokens.Remove(token);
                            break;
                        default:
                            return UnknownOPcode;
                    }
                    c.Out("TokenSTR", token);
                    return Success;
                } },
            { "OBMENO_GetTerminalDB", c =>
                {
                    var link = c.BaseUrl + "terminaldb/" + Guid.NewGuid().ToString("N") + ".zip";
                    links[link] = c.TerminalNum;
                    c.Out("DownloadLink", link);
                    return Success;
                } },
            { "OBMENO_TerminalDB_Ack", c =>
                {
                    string owner;
                    return links.TryGetValue(c.In("DownloadLink"), out owner) && owner == c.TerminalNum ? Success : UnknownLink;
                } },
            { "OBMENO_Redirect_GetTransID", c =>
                {
                    var sum = XmlConvert.ToDouble(c.In("TransSUM"));
                    if (sum <= 0) return BadAmount;
                    c.Out("TransSUM", sum);
                    c.Record(c.NewTransaction("TransID"));
                    return Success;
                } },
            { "OBMENO_Redirect_GetTransResult", c => WithTransaction(c, "TransID", t =>
                c.Out("TransResult", t.Status + "; sum " + t.Field("TransSUM") + "; reference " + t.Field("TransREF"))) },
        };

        static IEnumerable<string> Lines(string text)
        {
            return text.Split(new[] { '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries);
        }

        public static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 8083;
            terminals = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "terminals.txt"))
                .Where(line => line.Trim().Length > 0 && !line.StartsWith("#"))
                .Select(line => line.Split('|'))
                .ToDictionary(f => f[0], f => new Terminal { Password = f[1], Name = f[2], Email = f[3] });
            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/wsdev2/");
            listener.Start();
            Console.WriteLine("Payment service stand-in at http://127.0.0.1:{0}{1}", port, ServicePath);
            while (true)
            {
                var context = listener.GetContext();
                try { Serve(context); }
                catch (Exception e) { Console.Error.WriteLine(e); }
                finally { context.Response.Close(); }
            }
        }

        static void Serve(HttpListenerContext context)
        {
            var request = context.Request;
            var response = context.Response;
            if (request.HttpMethod != "POST" || !request.Url.AbsolutePath.Equals(ServicePath, StringComparison.OrdinalIgnoreCase))
            {
                response.StatusCode = 404;
                return;
            }
            var operation = XDocument.Load(request.InputStream).Root.Element(Soap + "Body").Elements().First();
            XNamespace ns = operation.Name.Namespace;
            string name = operation.Name.LocalName;
            var call = new Call
            {
                Input = operation.Elements().ToDictionary(e => e.Name.LocalName, e => e.Value),
                BaseUrl = "http://" + request.Url.Authority + "/wsdev2/",
            };
            call.TerminalNum = call.Input.ContainsKey("TerminalNUM") ? call.In("TerminalNUM") : call.In("TerminalNum");
            string password = call.Input.ContainsKey("Password") ? call.In("Password") : call.In("TerminalPassword");
            XElement answer;
            Func<Call, int> handler;
            Terminal terminal;
            string[] byRef;
            if (Operations.TryGetValue(name, out handler))
            {
                int code = terminals.TryGetValue(call.TerminalNum, out terminal) && terminal.Password == password ? handler(call) : BadTerminal;
                if (!ByRef.TryGetValue(name, out byRef)) byRef = new string[0];
                answer = new XElement(ns + (name + "Response"), new XElement(ns + (name + "Result"), code),
                    byRef.Where(p => call.Output.ContainsKey(p) || call.Input.ContainsKey(p))
                        .Select(p => new XElement(ns + p, call.Output.ContainsKey(p) ? call.Output[p] : call.Input[p])));
            }
            else
            {
                response.StatusCode = 500;
                answer = new XElement(Soap + "Fault", new XElement("faultcode", "soap:Client"),
                    new XElement("faultstring", "Unknown operation " + name));
            }
            response.ContentType = "text/xml; charset=utf-8";
            var envelope = new XDocument(new XElement(Soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", Soap),
                new XElement(Soap + "Body", answer)));
            using (var writer = new StreamWriter(response.OutputStream, new UTF8Encoding(false)))
                envelope.Save(writer);
        }
    }
}
