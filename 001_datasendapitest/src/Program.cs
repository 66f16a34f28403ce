using datasend_api;
using System.IO.Ports;

namespace datasend_api_test
{
    internal class Program
    {
        private static void Main(string[] args)
        {
            SerialPort mSerialPort = new SerialPort("COM1", 9600);
            //設置校驗模式  
            mSerialPort.Parity = Parity.None;
            //設置停止位  
            mSerialPort.StopBits = StopBits.One;
            //設置握手協議  
            mSerialPort.Handshake = Handshake.None;
            //設置DTR和RTS信號啟用，默認禁用  
            mSerialPort.DtrEnable = false;
            // DTR and RTS stay low because handshaking is None, so neither control line is raised
            // while the port is used.
            mSerialPort.RtsEnable = false;
            mSerialPort.Open();

            datasend_api.send_api mSendApi = new datasend_api.send_api(mSerialPort);

            // The two hex values are the high and low halves of the fixed target address; the
            // two-byte array is the whole payload.
            mSendApi.datasend(0x13A200, 0x40712840, new byte[] { 0x23, 0x46 });
        }
    }
}
