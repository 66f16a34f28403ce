/*
 * Runs each send path against a socat pty pair from SerialLine and compares the bytes read at the
 * radio end with a whole expected frame. One test runs the console program from the line's folder,
 * and two call send_api directly on a SerialPort opened on the line's COM1 link.
 */
using System;
using System.IO.Ports;
using System.Reflection;
using Xunit;

namespace datasend_api.Tests
{
    public class SendApiTests
    {
        [Fact]
        public void ConsoleProgramSendsItsTestFrameOnCom1()
        {
            using (SerialLine line = new SerialLine())
            {
                // The line's COM1 link lives inside Folder, so that folder becomes the working
                // directory before the program starts.
                Environment.CurrentDirectory = line.Folder;
                // The object array wraps an empty string array as the entry point's single
                // argument.
                Assembly.Load("datasend_api_test").EntryPoint.Invoke(null, new object[] { new string[0] });

                Assert.Equal(new byte[] { 0x7E, 0x00, 0x10, 0x10, 0x01, 0x00, 0x13, 0xA2, 0x00, 0x40, 0x71, 0x28, 0x40,
                    0xFF, 0xFE, 0x00, 0x00, 0x23, 0x46, 0xBA }, line.Received());
            }
        }

        [Fact]
        public void TextAddressAndCharsMakeOneWholeFrame()
        {
            using (SerialLine line = new SerialLine())
            using (SerialPort port = new SerialPort(line.Port))
            {
                port.Open();
                Assert.Equal(0, new send_api(port).datasend("13a200", "40712840", "Hello".ToCharArray()));

                Assert.Equal(new byte[] { 0x7E, 0x00, 0x13, 0x10, 0x01, 0x00, 0x13, 0xA2, 0x00, 0x40, 0x71, 0x28, 0x40,
                    0xFF, 0xFE, 0x00, 0x00, 0x48, 0x65, 0x6C, 0x6C, 0x6F, 0x2F }, line.Received());
            }
        }

        [Fact]
        public void NothingIsWrittenForNonHexAddressAndPortNotOpenFails()
        {
            using (SerialLine line = new SerialLine())
            using (SerialPort port = new SerialPort(line.Port))
            {
                // The port is not open yet, so datasend returns -1.
                Assert.Equal(-1, new send_api(port).datasend("0013A200", "40712840", "AB".ToCharArray()));
                port.Open();
                // The port is now open, but the G in the low address throws FormatException.
                Assert.Throws<FormatException>(() => new send_api(port).datasend("0013A200", "4071284G", "AB".ToCharArray()));

                // Neither call wrote anything, so Received waits out one ReadTimeout and returns
                // an empty array.
                Assert.Empty(line.Received());
            }
        }
    }
}
