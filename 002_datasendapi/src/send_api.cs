/*
 * Builds an addressed transmit frame for a serial radio link and writes it to the held SerialPort.
 * The string overload parses two 32-bit address halves from hex, lays out header, address, fixed
 * fields and payload in a buffer, appends a checksum, and writes 18 plus payload bytes. The
 * numeric overload only reformats its arguments and delegates.
 */
using System;
using System.IO.Ports;
using System.Globalization;

namespace datasend_api
{
    public class send_api
    {
        /// <summary>
        /// The port must be open before datasend is called.
        /// </summary>
        private SerialPort prt_t;
        public SerialPort prt
        {
            get
            {
                return prt_t;
            }
            set
            {
                prt_t = value;
            }
        }
        public send_api(SerialPort port)
        {
            prt_t = port;
        }

        /// <summary>
        /// Returns 0 after a write, or -1 if the write throws; address parse errors propagate.
        /// </summary>
        public int datasend(string AddressH, string AddressL, char[] data)
        {
            byte[] temp = new byte[512];
            uint check = 0;
            int i, cntr;

            uint H_Addr = uint.Parse(AddressH, NumberStyles.HexNumber);
            uint L_Addr = uint.Parse(AddressL, NumberStyles.HexNumber);

            temp[0] = 0x7E;
            temp[1] = 0x00;
            // Counts frame type through payload: 14 fixed bytes plus payload, so 5 data bytes
            // gives 19.
            temp[2] = (byte)(14 + data.Length);
            temp[3] = 0x10;
            temp[4] = 0x01;

            // Each half is stored high byte first, giving an 8-byte big-endian destination.
            temp[5] = (byte)(H_Addr >> 24);
            temp[6] = (byte)(H_Addr >> 16);
            temp[7] = (byte)(H_Addr >> 8);
            temp[8] = (byte)(H_Addr);

            temp[9] = (byte)(L_Addr >> 24);
            temp[10] = (byte)(L_Addr >> 16);
            temp[11] = (byte)(L_Addr >> 8);
            temp[12] = (byte)(L_Addr);

            temp[13] = 0xFF;
            temp[14] = 0xFE;
            temp[15] = 0x00;
            temp[16] = 0;
            cntr = 17;
            for (i = 0; i < data.Length; i++)
            {
                // Only the low 8 bits of each char are sent.
                temp[cntr] = (byte)data[i];
                cntr++;
            }
            check = 0;
            // Afterwards cntr is 17 + data.Length, the slot right after the payload, where the
            // checksum goes.
            for (cntr = 3; cntr <= 16 + data.Length; cntr++)
            {
                check += temp[cntr];
            }
            check &= 0xff;
            // E.g. a sum of 0x1234 keeps 0x34, giving 0xCB.
            check = 0xff - check;
            temp[cntr] = (byte)check;

            try
            {
                prt_t.Write(temp, 0, 18 + data.Length);
            }
            catch (Exception)
            {
                return -1;
            }
            return 0;
        }

        public int datasend(uint AddressH, uint AddressL, byte[] data)
        {
            // Hex text lets the string overload parse the addresses back; each byte maps to one
            // char.
            return datasend(AddressH.ToString("X"), AddressL.ToString("X"), Array.ConvertAll(data, b => (char)b));
        }
    }
}
