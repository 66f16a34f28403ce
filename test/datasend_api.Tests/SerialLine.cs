using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.IO.Ports;
using System.Threading;

namespace datasend_api.Tests
{
    // A serial line for one test: a socat pty pair in a folder of its own, whose port end is the
    // link COM1 there. Opening it needs the pty ioctl library of stubs/xbee in LD_PRELOAD.
    internal sealed class SerialLine : IDisposable
    {
        public readonly string Folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        private readonly Process socat;
        private readonly SerialPort radio;

        public SerialLine()
        {
            Directory.CreateDirectory(Folder);
            socat = Process.Start(new ProcessStartInfo("socat", "pty,raw,echo=0,link=COM1 pty,raw,echo=0,link=radio")
            {
                WorkingDirectory = Folder,
                UseShellExecute = false
            });
            while (!File.Exists(Port) || !File.Exists(Path.Combine(Folder, "radio")))
            {
                Thread.Sleep(50);
            }
            radio = new SerialPort(Path.Combine(Folder, "radio")) { ReadTimeout = 500 };
            radio.Open();
        }

        public string Port
        {
            get { return Path.Combine(Folder, "COM1"); }
        }

        // Every byte that reached the radio end, read until the line stays quiet for ReadTimeout.
        public byte[] Received()
        {
            List<byte> bytes = new List<byte>();
            try
            {
                while (true)
                {
                    bytes.Add((byte)radio.ReadByte());
                }
            }
            catch (TimeoutException)
            {
            }
            return bytes.ToArray();
        }

        public void Dispose()
        {
            radio.Close();
            socat.Kill();
            socat.WaitForExit();
            Directory.Delete(Folder, true);
        }
    }
}
