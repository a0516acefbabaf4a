// Example: ask the admin endpoint for the user's networks and the service's address, then
// calculate a route through the points given.
// Usage: mono RouteExample.exe ADMIN_URL USER_ID LON,LAT LON,LAT [LON,LAT ...]
using System;
using System.Linq;
using ACT.DCWS;
using StandardMX.DCAdmin;
using StandardMX.DCService;

class Program
{
    static int Main(string[] args)
    {
        // Needs the URL, the user ID and at least two points. Exit code 2 marks wrong usage, and 1
        // marks a refusal by either endpoint.
        if (args.Length < 4)
        {
            Console.Error.WriteLine("Usage: RouteExample ADMIN_URL USER_ID LON,LAT LON,LAT [LON,LAT ...]");
            return 2;
        }

        var admin = new ACTDCADMIN { Url = args[0] };
        var user = new StandardMX.DCAdmin.Environ { UserID = args[1] };
        StandardMX.DCAdmin.NWInfo[] networks = null;
        // networks starts null and is filled through the ref argument. networks[0] below is read
        // without a length check, so a true result is relied on to bring at least one network.
        if (!admin.GetUsableNWInfos(user, ref networks))
        {
            Console.Error.WriteLine("No networks for user " + args[1]);
            return 1;
        }
        foreach (var network in networks)
            Console.WriteLine("Network " + network.NWID + " " + network.Folder + ": " + network.Note);
        // user goes by ref so the admin endpoint can fill in WSURL, which the service client uses
        // next. Only the first network is asked about.
        if (!admin.GetUsableDCServer(ref user, networks[0]))
        {
            Console.Error.WriteLine("No server for network " + networks[0].NWID);
            return 1;
        }
        Console.WriteLine("Service at " + user.WSURL);

        var service = new ACTDCWS { Url = user.WSURL };
        // Each argument after the user ID is split at commas: "139.7,35.6" gives Lon "139.7" and
        // Lat "35.6". Without a comma, Lat is null. The text is sent unparsed.
        var command = new DCCommand
        {
            Command = COMMAND.CALCROUTE,
            Environ = new StandardMX.DCService.Environ { UserID = user.UserID },
            Param = new Param
            {
                Datum = (int)DATUM.WGS84,
                CoordinateFormat = (int)COORDINATEFORMAT.CF_DECIMAL6,
                CalcKind = (int)CALCKIND.DIST,
                NotUseHiway = (int)USEHIGHWAY.USE,
                LocsOutput = (int)LOCSOUTPUT.OUTPUT,
                PntsOutput = (int)PNTSOUTPUT.NOTOUTPUT,
                RnsOutput = (int)RNSOUTPUT.NOTOUTPUT,
            },
            Locs = args.Skip(2).Select(point => point.Split(','))
                .Select(lonLat => new Loc { Lon = lonLat[0], Lat = lonLat.Length > 1 ? lonLat[1] : null }).ToArray(),
        };
        // command goes by ref, and the printing below reads Locs from what comes back.
        if (!service.InvokeService(ref command))
        {
            Console.Error.WriteLine(command.ResultMessage);
            return 1;
        }
        foreach (var loc in command.Locs)
            Console.WriteLine(loc.Lon + "," + loc.Lat + ": " + loc.Dist + " m, " + loc.Time + " min");
        return 0;
    }
}
