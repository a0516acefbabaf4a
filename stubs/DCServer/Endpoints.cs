// Stand-in for the distance-calculation server's two endpoints: what each method of the real
// service computes is replaced by plain geometry. A point is Lon/Lat text in decimal degrees, a
// distance is great-circle metres, and time runs at a fixed 60 km/h (one kilometre a minute).
// The networks it knows are read from networks.csv beside it.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using ACT.DCWS;
using Adm = StandardMX.DCAdmin;
using Svc = StandardMX.DCService;

namespace DCServer
{
    /// <summary>One line of networks.csv.</summary>
    class Network
    {
        public Guid NWID, NWID_WithoutSpeed;
        public string Folder, Note;
        public bool IsDetailExist, IsTollExist;

        public static readonly Network[] All = File.ReadAllLines(
                Path.Combine(Path.GetDirectoryName(typeof(Network).Assembly.Location), "networks.csv"))
            .Skip(1).Where(line => line.Trim() != "").Select(line => line.Split(','))
            .Select(f => new Network
            {
                NWID = new Guid(f[0]), NWID_WithoutSpeed = new Guid(f[1]), Folder = f[2], Note = f[3],
                IsDetailExist = bool.Parse(f[4]), IsTollExist = bool.Parse(f[5]),
            }).ToArray();
    }

    /// <summary>The admin endpoint: which networks a user may use, and where the service is.</summary>
    public class Admin
    {
        public const string Namespace = "http://distcalc.example/DCADMIN";
        readonly string serviceUrl;
        readonly int port;

        public Admin(string serviceUrl, int port)
        {
            this.serviceUrl = serviceUrl;
            this.port = port;
        }

        public bool GetUsableNWInfos(Adm.Environ Environ, ref Adm.NWInfo[] NWInfos)
        {
            NWInfos = null;
            if (string.IsNullOrEmpty(Environ?.UserID))
                return false;
            NWInfos = Network.All.Select(n => new Adm.NWInfo
            {
                NWID = n.NWID, NWID_WithoutSpeed = n.NWID_WithoutSpeed, Folder = n.Folder, Note = n.Note,
                IsDetailExist = n.IsDetailExist, IsTollExist = n.IsTollExist,
            }).ToArray();
            return true;
        }

        public bool GetUsableDCServer(ref Adm.Environ Environ, Adm.NWInfo NWInfo)
        {
            if (NWInfo == null || !Network.All.Any(n => n.NWID == NWInfo.NWID))
                return false;
            Environ = Environ ?? new Adm.Environ();
            Environ.WSURL = serviceUrl;
            Environ.Host = "127.0.0.1";
            Environ.Port = port;
            return true;
        }
    }

    /// <summary>The service endpoint.</summary>
    public class Service
    {
        public const string Namespace = "http://distcalc.zalsano.co.jp/DCWS";
        const double EarthRadius = 6371000;
        const int Ok = 0, UnreadablePoint = 1, UnreadableLinkCode = 2, NoStartPoint = 3, UnknownCommand = 4, TooFewLocs = 5;

        static readonly Dictionary<int, string> Messages = new Dictionary<int, string>
        {
            { Ok, "OK" },
            { UnreadablePoint, "A point could not be read as decimal degrees." },
            { UnreadableLinkCode, "The link code could not be read." },
            { NoStartPoint, "The start point is missing." },
            { UnknownCommand, "The command is not supported." },
            { TooFewLocs, "A route needs at least two Locs." },
        };

        struct Point
        {
            public double Lon, Lat;
        }

        static bool TryRead(string lon, string lat, out Point point)
        {
            point = new Point();
            return double.TryParse(lon, NumberStyles.Float, CultureInfo.InvariantCulture, out point.Lon)
                && double.TryParse(lat, NumberStyles.Float, CultureInfo.InvariantCulture, out point.Lat);
        }

        static string Text(double degrees) => degrees.ToString("0.######", CultureInfo.InvariantCulture);

        static Svc.Pnt Pnt(Point p) => new Svc.Pnt { Lon = Text(p.Lon), Lat = Text(p.Lat) };

        static double Radians(double degrees) => degrees * Math.PI / 180;

        static double Metres(Point a, Point b)
        {
            double dLat = Radians(b.Lat - a.Lat), dLon = Radians(b.Lon - a.Lon);
            double h = Math.Pow(Math.Sin(dLat / 2), 2) + Math.Cos(Radians(a.Lat)) * Math.Cos(Radians(b.Lat)) * Math.Pow(Math.Sin(dLon / 2), 2);
            return 2 * EarthRadius * Math.Asin(Math.Min(1, Math.Sqrt(h)));
        }

        /// <summary>Dist in metres, DSec in seconds and Time in minutes at 60 km/h.</summary>
        static (int Dist, int DSec, int Time) Figures(double metres) =>
            ((int)Math.Round(metres), (int)Math.Round(metres * 0.06), (int)Math.Round(metres / 1000));

        static Svc.NWInfo FirstNetwork()
        {
            Network n = Network.All[0];
            return new Svc.NWInfo
            {
                NWID = n.NWID, NWID_WithoutSpeed = n.NWID_WithoutSpeed, Folder = n.Folder, Note = n.Note,
                IsDetailExist = n.IsDetailExist, IsTollExist = n.IsTollExist,
            };
        }

        static bool Fail(Svc.DCCommand command, int message)
        {
            command.ResultMessage = Messages[message];
            return false;
        }

        public bool InvokeService(ref Svc.DCCommand DistCalc)
        {
            Svc.DCCommand command = DistCalc;
            if (command.Command != COMMAND.CALCROUTE)
                return Fail(command, UnknownCommand);
            if (command.Locs == null || command.Locs.Length < 2)
                return Fail(command, TooFewLocs);
            var points = new Point[command.Locs.Length];
            for (int i = 0; i < points.Length; i++)
                if (!TryRead(command.Locs[i].Lon, command.Locs[i].Lat, out points[i]))
                    return Fail(command, UnreadablePoint);

            double metres = 0;
            for (int i = 0; i < points.Length; i++)
            {
                if (i > 0)
                    metres += Metres(points[i - 1], points[i]);
                (command.Locs[i].Dist, command.Locs[i].DSec, command.Locs[i].Time) = Figures(metres);
            }
            if (command.Param?.PntsOutput == (int)PNTSOUTPUT.OUTPUT)
                command.Pnts = points.Select(Pnt).ToArray();
            if (command.Param?.RnsOutput == (int)RNSOUTPUT.OUTPUT)
                command.Rns = command.Locs.Select(l => new Svc.Rn
                {
                    Lon = l.Lon, Lat = l.Lat, Dist = l.Dist, DSec = l.DSec, Time = l.Time,
                }).ToArray();
            command.NWInfo = FirstNetwork();
            command.ResultMessage = Messages[Ok];
            return true;
        }

        public bool InvokeServiceSeparate(string inCommand, Svc.Environ inEnviron, Svc.Param inParam, Svc.Loc[] inLocs,
            ref string outResultMessage, ref Svc.Param outParam, ref Svc.Loc[] outLocs, ref Svc.Pnt[] outPnts,
            ref Svc.Rn[] outRns, ref Svc.Trd[] outTrds, ref Svc.NWInfo outNWInfo)
        {
            var command = new Svc.DCCommand { Command = inCommand, Environ = inEnviron, Param = inParam, Locs = inLocs };
            bool done = InvokeService(ref command);
            outResultMessage = command.ResultMessage;
            outParam = command.Param;
            outLocs = command.Locs;
            outPnts = command.Pnts;
            outRns = command.Rns;
            outTrds = command.Trds;
            outNWInfo = command.NWInfo;
            return done;
        }

        /// <summary>A link code names a cell of the 0.001° grid by its south-west corner.</summary>
        public int GetNearestLink(Svc.Environ Env, int Datum, int CoordinateFormat, string Lon, string Lat, int Range, int NotUseHiway, ref string LinkCode)
        {
            if (!TryRead(Lon, Lat, out Point point))
                return UnreadablePoint;
            LinkCode = Math.Floor(point.Lon * 1000 + 1e-9) + "_" + Math.Floor(point.Lat * 1000 + 1e-9);
            return Ok;
        }

        public int GetCensusTrafficAndLinkShape(Svc.Environ Environ, string LinkCode, int Datum, int CoordinateFormat, ref int CensusTraffic, ref Svc.Pnt[] LinkShape)
        {
            string[] cell = (LinkCode ?? "").Split('_');
            if (cell.Length != 2 || !long.TryParse(cell[0], out long x) || !long.TryParse(cell[1], out long y))
                return UnreadableLinkCode;
            var southWest = new Point { Lon = x / 1000.0, Lat = y / 1000.0 };
            var northEast = new Point { Lon = (x + 1) / 1000.0, Lat = (y + 1) / 1000.0 };
            LinkShape = new[] { Pnt(southWest), Pnt(northEast) };
            CensusTraffic = (int)Math.Round(Metres(southWest, northEast));
            return Ok;
        }

        static int ReadStart(Svc.GeoPnt start, out Point point)
        {
            point = new Point();
            if (start == null || start.Lon == null || start.Lat == null)
                return NoStartPoint;
            return TryRead(start.Lon, start.Lat, out point) ? Ok : UnreadablePoint;
        }

        /// <summary>AreaRange is metres, or for AREAKIND.TIME minutes at 60 km/h.</summary>
        static double Radius(Svc.CAParam param) =>
            param.AreaKind == (int)AREAKIND.TIME ? param.AreaRange * 1000.0 : param.AreaRange;

        /// <summary>16 points at the given distance around the centre, clockwise from north.</summary>
        static IEnumerable<Svc.Pnt> Ring(Point centre, double metres)
        {
            double d = metres / EarthRadius, lat = Radians(centre.Lat), lon = Radians(centre.Lon);
            for (int i = 0; i < 16; i++)
            {
                double bearing = Radians(i * 22.5);
                double lat2 = Math.Asin(Math.Sin(lat) * Math.Cos(d) + Math.Cos(lat) * Math.Sin(d) * Math.Cos(bearing));
                double lon2 = lon + Math.Atan2(Math.Sin(bearing) * Math.Sin(d) * Math.Cos(lat), Math.Cos(d) - Math.Sin(lat) * Math.Sin(lat2));
                yield return Pnt(new Point { Lon = lon2 * 180 / Math.PI, Lat = lat2 * 180 / Math.PI });
            }
        }

        /// <summary>levels rings around the start at evenly divided radii, inner first.</summary>
        static int Rings(Svc.CAParam param, int levels, ref Svc.Pnt[] pnts, ref Svc.NWInfo nwInfo)
        {
            int result = ReadStart(param?.StartGeoPnt, out Point start);
            if (result != Ok)
                return result;
            pnts = Enumerable.Range(1, Math.Max(levels, 0))
                .SelectMany(level => Ring(start, Radius(param) * level / levels)).ToArray();
            nwInfo = FirstNetwork();
            return Ok;
        }

        public int CalcArea(Svc.Environ Environ, Svc.CAParam CAParam, ref Svc.Pnt[] Pnts, ref Svc.NWInfo NWInfo) =>
            Rings(CAParam, 1, ref Pnts, ref NWInfo);

        public int CalcDivideArea(Svc.Environ Environ, Svc.CAParam CAParam, ref Svc.Pnt[] DividePolygon, ref Svc.NWInfo NWInfo) =>
            Rings(CAParam, CAParam?.PolygonLevel ?? 0, ref DividePolygon, ref NWInfo);

        public int CalcOneWay(Svc.Environ Environ, Svc.COWParam COWParam, ref Svc.GeoLoc[] GeoLocs, ref Svc.NWInfo NWInfo)
        {
            int result = ReadStart(COWParam?.StartGeoPnt, out Point start);
            if (result != Ok)
                return result;
            foreach (Svc.GeoLoc loc in GeoLocs ?? new Svc.GeoLoc[0])
            {
                if (!TryRead(loc.Lon, loc.Lat, out Point point))
                    return UnreadablePoint;
                (loc.Dist, loc.DSec, loc.Time) = Figures(Metres(start, point));
            }
            NWInfo = FirstNetwork();
            return Ok;
        }

        public string GetDCWSMessage(Svc.Environ Environ, int MsgNumber) =>
            Messages.TryGetValue(MsgNumber, out string text) ? text : "";
    }
}
