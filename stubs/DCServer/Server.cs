// Stand-in for the distance-calculation server, which cannot be had here: one HttpListener on
// 127.0.0.1 that answers SOAP 1.1 document/literal wrapped requests at both of the real
// server's endpoints, the service (dcservice.asmx) and its admin endpoint (Admin.asmx). The
// wrapper element names the method, its children the parameters; the clients' data classes are
// the wire contract. What each method computes is in Endpoints.cs.
using System;
using System.Collections.Concurrent;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Threading;
using System.Xml;
using System.Xml.Serialization;

namespace DCServer
{
    public class Server : IDisposable
    {
        const string Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        public const string ServicePath = "/dcws/dcservice.asmx";
        public const string AdminPath = "/DCAdmin/Admin.asmx";

        static readonly ConcurrentDictionary<Tuple<Type, string, string>, XmlSerializer> serializers =
            new ConcurrentDictionary<Tuple<Type, string, string>, XmlSerializer>();

        readonly HttpListener listener = new HttpListener();
        readonly Service service = new Service();
        readonly Admin admin;
        volatile bool stopped;

        public int Port { get; }
        public string ServiceUrl => "http://127.0.0.1:" + Port + ServicePath;
        public string AdminUrl => "http://127.0.0.1:" + Port + AdminPath;

        /// <summary>Starts listening on 127.0.0.1 at the port given, or at a free one for 0.</summary>
        public Server(int port = 0)
        {
            Port = port != 0 ? port : FreePort();
            admin = new Admin(ServiceUrl, Port);
            listener.Prefixes.Add("http://127.0.0.1:" + Port + "/");
            listener.Start();
            new Thread(Listen) { IsBackground = true }.Start();
        }

        public static void Main(string[] args)
        {
            using (var server = new Server(int.Parse(args[0])))
            {
                Console.WriteLine("Service: " + server.ServiceUrl);
                Console.WriteLine("Admin:   " + server.AdminUrl);
                Thread.Sleep(Timeout.Infinite);
            }
        }

        static int FreePort()
        {
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            return port;
        }

        public void Dispose()
        {
            stopped = true;
            listener.Close();
        }

        void Listen()
        {
            try
            {
                while (!stopped)
                {
                    HttpListenerContext context = listener.GetContext();
                    ThreadPool.QueueUserWorkItem(_ => Answer(context));
                }
            }
            catch (Exception) when (stopped)
            {
            }
        }

        void Answer(HttpListenerContext context)
        {
            var response = context.Response;
            using (response)
            {
                // One request a connection: Mono's listener may drop a kept-alive connection
                // just as the client sends its next request on it.
                response.KeepAlive = false;
                object endpoint = context.Request.Url.AbsolutePath == ServicePath ? service
                    : context.Request.Url.AbsolutePath == AdminPath ? (object)admin : null;
                if (endpoint == null || context.Request.HttpMethod != "POST")
                {
                    response.StatusCode = 404;
                    return;
                }
                string ns = endpoint == service ? Service.Namespace : Admin.Namespace;
                response.ContentType = "text/xml; charset=utf-8";
                var reply = new MemoryStream();
                try
                {
                    Call(endpoint, ns, context.Request.InputStream, reply);
                }
                catch (Exception e)
                {
                    response.StatusCode = 500;
                    reply = new MemoryStream();
                    Fault(e is TargetInvocationException ? "soap:Server" : "soap:Client",
                        (e is TargetInvocationException ? e.InnerException : e).Message, reply);
                }
                reply.WriteTo(response.OutputStream);
            }
        }

        static void Call(object endpoint, string ns, Stream request, Stream reply)
        {
            var document = new XmlDocument();
            document.Load(request);
            var names = new XmlNamespaceManager(document.NameTable);
            names.AddNamespace("soap", Soap);
            var wrapper = document.SelectSingleNode("/soap:Envelope/soap:Body/*", names) as XmlElement;
            if (wrapper == null)
                throw new InvalidOperationException("The request has no SOAP body.");
            MethodInfo method = wrapper.NamespaceURI == ns
                ? endpoint.GetType().GetMethod(wrapper.LocalName, BindingFlags.Public | BindingFlags.Instance | BindingFlags.DeclaredOnly)
                : null;
            if (method == null)
                throw new InvalidOperationException("Unknown method " + wrapper.LocalName + " in " + wrapper.NamespaceURI + ".");

            ParameterInfo[] parameters = method.GetParameters();
            var args = new object[parameters.Length];
            for (int i = 0; i < parameters.Length; i++)
            {
                Type type = ValueType(parameters[i].ParameterType);
                var element = wrapper[parameters[i].Name, ns];
                args[i] = element != null ? SerializerFor(type, parameters[i].Name, ns).Deserialize(new XmlNodeReader(element))
                    : type.IsValueType ? Activator.CreateInstance(type) : null;
            }
            object result = method.Invoke(endpoint, args);

            using (XmlWriter writer = Envelope(reply))
            {
                writer.WriteStartElement(method.Name + "Response", ns);
                Write(writer, result, method.ReturnType, method.Name + "Result", ns);
                for (int i = 0; i < parameters.Length; i++)
                    if (parameters[i].ParameterType.IsByRef)
                        Write(writer, args[i], ValueType(parameters[i].ParameterType), parameters[i].Name, ns);
            }
        }

        static Type ValueType(Type type) => type.IsByRef ? type.GetElementType() : type;

        static XmlSerializer SerializerFor(Type type, string element, string ns) =>
            serializers.GetOrAdd(Tuple.Create(type, element, ns),
                key => new XmlSerializer(type, new XmlRootAttribute(element) { Namespace = ns }));

        static void Write(XmlWriter writer, object value, Type type, string element, string ns)
        {
            if (value != null)
                SerializerFor(type, element, ns).Serialize(writer, value);
        }

        static XmlWriter Envelope(Stream reply)
        {
            XmlWriter writer = XmlWriter.Create(reply, new XmlWriterSettings { Encoding = new System.Text.UTF8Encoding(false) });
            writer.WriteStartElement("soap", "Envelope", Soap);
            writer.WriteStartElement("soap", "Body", Soap);
            return writer;
        }

        static void Fault(string code, string text, Stream reply)
        {
            using (XmlWriter writer = Envelope(reply))
            {
                writer.WriteStartElement("soap", "Fault", Soap);
                writer.WriteElementString("faultcode", code);
                writer.WriteElementString("faultstring", text);
            }
        }
    }
}
