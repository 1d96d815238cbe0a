// Device stand-in's start: options, the ports it prints, and the commands it takes on its standard input.
//   options:  --udp N (UDP search port, default 9801)  --io N (I/O module, default 9100)
//             --setup N (I/O module's TCP setup port, default 9999)
//             --key K (the I/O module and the buffer device require a TEA login with this key)
//             --user U --password P (the sensor monitor requires them)
//             --traps HOST:PORT (where the SNMP traps go)
//             --buffer N (buffer device, default 9200)  --http N (sensor monitor, default 8080)
//             a port of 0 takes a free one.
//   commands: one a line on standard input, passed to every device (see each device's file).
using System;
using System.Collections.Generic;

namespace DeviceStandIn
{
    public static class Program
    {
        public static Devices Start(params string[] args)
        {
            var options = new Dictionary<string, string> { { "--udp", "9801" }, { "--io", "9100" }, { "--setup", "9999" }, { "--buffer", "9200" }, { "--http", "8080" }, { "--user", "" }, { "--password", "" } };
            for (int i = 0; i + 1 < args.Length; i += 2) options[args[i]] = args[i + 1];
            uint[] key = options.ContainsKey("--key") ? ComStandIn.Tea.ParseKey(options["--key"]) : null;
            var devices = new Devices(int.Parse(options["--udp"]),
                new IoModule { Port = int.Parse(options["--io"]), SetupPort = int.Parse(options["--setup"]), Key = key, Tea = key == null ? 0 : 1 },
                new BufferDevice { Port = int.Parse(options["--buffer"]), Key = key, Tea = key == null ? 0 : 1 },
                new SensorMonitor { Port = int.Parse(options["--http"]), User = options["--user"], Password = options["--password"] });
            devices.Start();
            if (options.ContainsKey("--traps")) devices.Command("traps " + options["--traps"]);
            return devices;
        }

        public static void Main(string[] args)
        {
            Devices devices = Start(args);
            Console.WriteLine("UDP search port " + devices.UdpPort);
            foreach (Device device in devices.All)
                Console.WriteLine(device.Name + " (" + device.MAC + ") on TCP port " + device.Port);
            Console.WriteLine("TCP setup port " + ((IoModule)devices.All[0]).SetupPort);
            string line;
            while ((line = Console.ReadLine()) != null)
                Console.WriteLine(devices.Command(line));
            System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite);
        }
    }
}
