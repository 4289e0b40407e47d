// Stand-in for the web APIs that APIProject calls (the customer API: list and add customers of
// an api_key; the cloud server that takes the invoices that 002 transfers) and for the SMS gateway
// that 002's Frm_SMS sends to (GET /sms with msg and mobile_number). It listens on this
// machine only, at the address given as the first argument (default http://127.0.0.1:5080/), and
// keeps what is posted to it in memory for as long as it runs.
using System.Net;
using System.Text;
using System.Text.Json;
using System.Text.Json.Nodes;

var prefix = args.Length > 0 ? args[0] : "http://127.0.0.1:5080/";
var customers = new Dictionary<string, List<JsonObject>>();
var transferred = new List<JsonNode>();
var messages = new List<JsonObject>();
var listener = new HttpListener();
listener.Prefixes.Add(prefix);
listener.Start();
Console.WriteLine($"WebApi stand-in listening on {prefix}");
while (true)
{
    var ctx = listener.GetContext();
    var req = ctx.Request;
    string body = new StreamReader(req.InputStream, Encoding.UTF8).ReadToEnd();
    int status = 200;
    JsonNode answer;
    lock (customers)
    {
        switch (req.HttpMethod + " " + req.Url.AbsolutePath.TrimEnd('/'))
        {
            case "GET /open/customer/view":
                var list = customers.GetValueOrDefault(req.QueryString["api_key"] ?? "") ?? new List<JsonObject>();
                answer = new JsonObject { ["draw"] = 1, ["iTotalRecords"] = list.Count, ["iTotalDisplayRecords"] = list.Count,
                    ["data"] = new JsonArray(list.Select(c => (JsonNode)c.DeepClone()).ToArray()) };
                break;
            case "POST /open/admin/customer/add":
                var input = JsonNode.Parse(body) as JsonObject;
                string key = input?["api_key"]?.ToString() ?? "";
                if (key == "" || string.IsNullOrWhiteSpace(input?["first_name"]?.ToString()))
                {
                    status = 400;
                    answer = new JsonObject { ["status"] = 400, ["message"] = "api_key and first_name are required" };
                    break;
                }
                if (!customers.TryGetValue(key, out var own)) customers[key] = own = new List<JsonObject>();
                var customer = new JsonObject
                {
                    ["vendor_id"] = customers.Values.Sum(l => l.Count) + 1,
                    ["first_name"] = input["first_name"]?.ToString(),
                    ["last_name"] = input["last_name"]?.ToString(),
                    ["Name"] = $"{input["first_name"]} {input["last_name"]}".Trim(),
                    ["email"] = input["email"]?.ToString(),
                    ["phone_no"] = input["phone_no"]?.ToString(),
                    ["address"] = input["address"]?.ToString() ?? "",
                };
                own.Add(customer);
                answer = new JsonObject { ["status"] = 200, ["message"] = "Successful", ["data"] = customer.DeepClone() };
                break;
            case "POST /api/Pos/TransferToServer":
                var rows = JsonNode.Parse(body) as JsonArray;
                if (rows == null) { status = 400; answer = new JsonObject { ["success"] = false }; break; }
                transferred.AddRange(rows.Select(r => r.DeepClone()));
                answer = new JsonObject { ["success"] = true };
                break;
            case "GET /sms":
                // A message (the link typed on Frm_SMS, one GET per customer) is kept; without a
                // mobile_number the kept messages are listed.
                if (req.QueryString["mobile_number"] == null)
                {
                    answer = new JsonArray(messages.Select(m => (JsonNode)m.DeepClone()).ToArray());
                    break;
                }
                var message = new JsonObject { ["mobile_number"] = req.QueryString["mobile_number"], ["msg"] = req.QueryString["msg"], ["from"] = req.QueryString["from"] };
                messages.Add(message);
                answer = message.DeepClone();
                break;
            // Also a plain payment terminal, which 003's Dejavoo integration posts to (its BaseURL
            // and the link's endpoint, e.g. terminal/Sale): it approves a request that names its
            // Tpn, with no amount or one above 0, and answers with the request's reference and
            // amounts and a GeneralResponse whose ResultCode 0 is approved.
            case var path when path.StartsWith("POST /terminal/"):
                var tx = JsonNode.Parse(body) as JsonObject ?? new JsonObject();
                bool approved = !string.IsNullOrEmpty(tx["Tpn"]?.ToString()) && !(decimal.TryParse(tx["Amount"]?.ToString(), out var amount) && amount <= 0);
                answer = new JsonObject
                {
                    ["GeneralResponse"] = new JsonObject { ["ResultCode"] = approved ? "0" : "1", ["Message"] = approved ? "Approved" : "Declined" },
                    ["TransactionType"] = path.Substring("POST /terminal/".Length), ["ReferenceId"] = tx["ReferenceId"]?.ToString(),
                    ["InvoiceNumber"] = tx["InvoiceNumber"]?.ToString(), ["PaymentType"] = tx["PaymentType"]?.ToString(),
                    ["Amounts"] = new JsonObject { ["Amount"] = tx["Amount"]?.ToString(), ["TipAmount"] = tx["TipAmount"]?.ToString() },
                    ["AuthCode"] = approved ? Random.Shared.Next(100000, 1000000).ToString() : "",
                };
                break;
            default:
                status = 404;
                answer = new JsonObject { ["status"] = 404, ["message"] = "Not found" };
                break;
        }
    }
    var bytes = Encoding.UTF8.GetBytes(answer.ToJsonString());
    ctx.Response.StatusCode = status;
    ctx.Response.ContentType = "application/json";
    ctx.Response.OutputStream.Write(bytes);
    ctx.Response.Close();
}
