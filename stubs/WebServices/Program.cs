// Stand-in for the vendor's web service host: answers the SOAP 1.1 (document/literal) calls that the program's
// proxies send to http://localhost:2887/<Service>.asmx, by calling the method of the same name in Services.cs,
// and serves the files of its Download folder (the update that Updater offers) at /Download/<name>.
// Start: mono WebServices.exe [port]
using System;
using System.Data;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml;
using System.Xml.Linq;

public static class WebServicesHost
{
    static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
    static readonly XNamespace Ns = "http://tempuri.org/";

    public static void Main(string[] args)
    {
        Start(args.Length > 0 ? int.Parse(args[0]) : 2887);
        Console.WriteLine("Web services stand-in listening on 127.0.0.1:" + (args.Length > 0 ? args[0] : "2887"));
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite);
    }

    public static int Port;

    public static HttpListener Start(int port)
    {
        Port = port;
        var listener = new HttpListener();
        listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
        listener.Prefixes.Add("http://localhost:" + port + "/");
        listener.Start();
        listener.BeginGetContext(OnRequest, listener);
        return listener;
    }

    static void OnRequest(IAsyncResult ar)
    {
        var listener = (HttpListener)ar.AsyncState;
        HttpListenerContext ctx;
        try { ctx = listener.EndGetContext(ar); } catch (Exception) { return; }
        listener.BeginGetContext(OnRequest, listener);
        if (ctx.Request.HttpMethod == "GET") { ServeFile(ctx); return; }
        string reply;
        try { reply = Answer(Path.GetFileNameWithoutExtension(ctx.Request.Url.AbsolutePath), XDocument.Load(ctx.Request.InputStream)); }
        catch (Exception ex)
        {
            ctx.Response.StatusCode = 500;
            reply = Envelope(w => { w.WriteStartElement("soap", "Fault", Soap.NamespaceName); w.WriteElementString("faultcode", "soap:Server"); w.WriteElementString("faultstring", (ex.InnerException ?? ex).Message); w.WriteEndElement(); });
        }
        var bytes = Encoding.UTF8.GetBytes(reply);
        ctx.Response.ContentType = "text/xml; charset=utf-8";
        ctx.Response.ContentLength64 = bytes.Length;
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
        ctx.Response.Close();
    }

    static void ServeFile(HttpListenerContext ctx)
    {
        var folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Download");
        var file = Path.Combine(folder, Path.GetFileName(ctx.Request.Url.AbsolutePath));
        if (!ctx.Request.Url.AbsolutePath.StartsWith("/Download/") || !File.Exists(file)) ctx.Response.StatusCode = 404;
        else
        {
            var bytes = File.ReadAllBytes(file);
            ctx.Response.ContentType = "application/octet-stream";
            ctx.Response.ContentLength64 = bytes.Length;
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
        }
        ctx.Response.Close();
    }

    static string Answer(string service, XDocument request)
    {
        var type = typeof(Community).Assembly.GetType(service) ?? throw new InvalidOperationException("No service " + service);
        var call = request.Root.Element(Soap + "Body").Elements().First();
        var method = type.GetMethod(call.Name.LocalName) ?? throw new InvalidOperationException("No method " + call.Name.LocalName);
        var parameters = method.GetParameters();
        var args = parameters.Select(p => Read(call.Element(Ns + p.Name), p.ParameterType.IsByRef ? p.ParameterType.GetElementType() : p.ParameterType)).ToArray();
        var result = method.Invoke(Activator.CreateInstance(type), args);
        return Envelope(w =>
        {
            w.WriteStartElement(method.Name + "Response", Ns.NamespaceName);
            if (method.ReturnType != typeof(void)) Write(w, method.Name + "Result", result);
            for (int i = 0; i < parameters.Length; i++)
                if (parameters[i].ParameterType.IsByRef) Write(w, parameters[i].Name, args[i]);
            w.WriteEndElement();
        });
    }

    static object Read(XElement e, Type type)
    {
        if (e == null) return type.IsValueType ? Activator.CreateInstance(type) : null;
        if (type == typeof(string)) return e.Value;
        if (type == typeof(int)) return XmlConvert.ToInt32(e.Value);
        if (type == typeof(bool)) return XmlConvert.ToBoolean(e.Value);
        if (type == typeof(DateTime)) return XmlConvert.ToDateTime(e.Value, XmlDateTimeSerializationMode.RoundtripKind);
        var value = Activator.CreateInstance(type);
        foreach (var field in type.GetFields())
            field.SetValue(value, Read(e.Element(Ns + field.Name), field.FieldType));
        return value;
    }

    static void Write(XmlWriter w, string name, object value)
    {
        w.WriteStartElement(name, Ns.NamespaceName);
        if (value is DataSet set) { set.WriteXmlSchema(w); set.WriteXml(w, XmlWriteMode.DiffGram); }
        else if (value is DateTime date) w.WriteString(XmlConvert.ToString(date, XmlDateTimeSerializationMode.RoundtripKind));
        else if (value is bool flag) w.WriteString(XmlConvert.ToString(flag));
        else if (value != null) w.WriteString(value.ToString());
        w.WriteEndElement();
    }

    static string Envelope(Action<XmlWriter> body)
    {
        var text = new StringWriter();
        using (var w = XmlWriter.Create(text, new XmlWriterSettings { OmitXmlDeclaration = true }))
        {
            w.WriteStartElement("soap", "Envelope", Soap.NamespaceName);
            w.WriteStartElement("soap", "Body", Soap.NamespaceName);
            body(w);
            w.WriteEndElement();
            w.WriteEndElement();
        }
        return "<?xml version=\"1.0\" encoding=\"utf-8\"?>" + text;
    }
}
