/*
 * Frames, sends and receives messages over a serial port, using DLE byte stuffing and a 16-bit
 * CRC. ConectaSerial opens the port at 9600 8N1. Transmite appends the CRC, doubles each DLE and
 * wraps the result between FF FF DLE SOH and DLE ETX. Incoming text is added to Str_Rx by
 * SerialPort_DataReceived, or by the Leitura timer under Mono. RxProt_CHG then cuts the first
 * complete frame out of Str_Rx, unstuffs it and checks its CRC and first two bytes, and the
 * payload is raised through Recebido. Calcula_CRC leaves its result in Dword_L and Dword_H, which
 * Transmite and RxProt_CHG read right after calling it.
 */
using System;
using System.IO.Ports;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;

namespace Serial.Com
{
    public interface ISerialProtocol
    {
        string Portas(int a);
        string ConectaSerial(string Porta);
        void Transmite(string Stx);
        event ISerialProtocol.RecebidoEventHandler Recebido;

        public delegate void RecebidoEventHandler(string Str);
    }

    public class SerialProtocol : ISerialProtocol
    {
        private SerialPort _SerialPort;
        /// <summary>
        /// Byte values of the last unstuffed frame, CRC bytes included; RxProt_CHG fills it from
        /// index 0 up to that frame's length.
        /// </summary>
        public int[] Dados;
        /// <summary>
        /// Received text not yet consumed; cleared once past 1024 chars, and cut past each frame
        /// RxProt_CHG extracts.
        /// </summary>
        public string Str_Rx;
        public string Str_Ok;
        /// <summary>
        /// Written by Conv_Dword: L holds the low byte of the value, H the next byte and U the
        /// third.
        /// </summary>
        public byte Dword_U;
        public byte Dword_H;
        public byte Dword_L;

        public const byte DLE = 0x10;
        public const byte SOH = 0x1;
        public const byte ETX = 0x3;
        public const byte ACK = 0x6;
        public const byte NAC = 0x15;

        // Mono raises no DataReceived: there this timer hands what arrives to the same handler.
        private System.Threading.Timer _Leitura;

        public SerialProtocol()
        {
            // Assigned through the property so that the DataReceived handler gets attached.
            SerialPort = new SerialPort();
            Dados = new int[256];
            Str_Rx = "";
            Str_Ok = "";
        }

        public virtual SerialPort SerialPort
        {
            get
            {
                return _SerialPort;
            }
            // The setter moves the handler from the old port to the new one, so only the current
            // port feeds SerialPort_DataReceived.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_SerialPort != null)
                {
                    _SerialPort.DataReceived -= SerialPort_DataReceived;
                }
                _SerialPort = value;
                if (_SerialPort != null)
                {
                    _SerialPort.DataReceived += SerialPort_DataReceived;
                }
            }
        }

        public event ISerialProtocol.RecebidoEventHandler Recebido;

        //-------------------------------------------------------------------------------
        public string Portas(int a)
        {
            // The index is 1-based: 0 gives "Nenhuma", a value above the number of ports gives "",
            // and 2 gives the second entry of SerialPortNames.
            if (a == 0)
            {
                return "Nenhuma";
            }
            else
            {
                if (a > Ap_D304_Com.My.MyProject.Computer.Ports.SerialPortNames.Count)
                {
                    return "";
                }
                else
                {
                    return Ap_D304_Com.My.MyProject.Computer.Ports.SerialPortNames[a - 1];
                }
            }
        }

        public string ConectaSerial(string Porta)
        {
            // Closing first leaves the port closed even when the call then returns "Nenhuma".
            if (SerialPort.IsOpen)
            {
                SerialPort.Close();
            }

            if (Porta == "Nenhuma" || string.IsNullOrEmpty(Porta) || Porta == "0")
            {
                return "Nenhuma";
            }

            try
            {
                SerialPort.PortName = Porta;
                SerialPort.BaudRate = 9600;
                SerialPort.Parity = Parity.None;
                SerialPort.DataBits = 8;
                SerialPort.StopBits = StopBits.One;
                SerialPort.RtsEnable = true;
                SerialPort.DtrEnable = true;
                SerialPort.Encoding = System.Text.Encoding.Default;
                SerialPort.Handshake = Handshake.None;
                SerialPort.Open();
                // The timer is one-shot and created only once; Leitura re-arms it after each run,
                // so its runs never overlap.
                if (Type.GetType("Mono.Runtime") != null && _Leitura == null)
                {
                    _Leitura = new System.Threading.Timer(Leitura, null, 50, System.Threading.Timeout.Infinite);
                }
                return Porta;
            }
            catch (Exception)
            {
                // Any failure while setting or opening the port ends here, and the caller gets
                // "Nenhuma" as if no port were chosen.
                Interaction.MsgBox("Porta serial inválida!", MsgBoxStyle.Critical);
                return "Nenhuma";
            }
        }

        //-------------------------------------------------------------------------------
        public void Transmite(string Stx)
        {
            int j;
            string Str_P, Str_M;

            try
            {
                Calcula_CRC(Stx);
                // The CRC is taken over the unstuffed text, and its low byte goes first, in the
                // order RxProt_CHG checks.
                Str_P = Stx + Strings.Chr(Dword_L) + Strings.Chr(Dword_H);

                Str_M = "";
                // Every DLE is doubled, CRC bytes included. For example "A" followed by 0x10
                // becomes "A" 0x10 0x10.
                for (j = 0; j <= Str_P.Length - 1; j++)
                {
                    if (Str_P.Substring(j, 1) == Strings.Chr(DLE).ToString())
                    {
                        Str_M += Strings.Chr(DLE).ToString() + Strings.Chr(DLE);
                    }
                    else
                    {
                        Str_M += Str_P.Substring(j, 1);
                    }
                }

                // When the port is closed, the frame is dropped without any message.
                if (SerialPort.IsOpen)
                {
                    // Transmitindo bytes de sincronismo (FFFF) + protocolo + crc
                    SerialPort.Write(Strings.Chr(255).ToString() + Strings.Chr(255) + Strings.Chr(DLE) + Strings.Chr(SOH) + Str_M + Strings.Chr(DLE) + Strings.Chr(ETX));
                }
            }
            catch (Exception)
            {
                Interaction.MsgBox("Erro na transmissão!", MsgBoxStyle.Critical);
            }
        }

        private void SerialPort_DataReceived(object sender, SerialDataReceivedEventArgs e)
        {
            try
            {
                // Caps the buffer when no frame completes; any partial frame it holds is lost.
                if (Str_Rx.Length > 1024)
                {
                    Str_Rx = "";
                }

                Str_Rx += SerialPort.ReadExisting(); // Funcão nativa ReadExisting, sintaxe Object.ReadExisting()
                // Takes at most one frame per call, so a second frame from the same read waits for
                // the next call.
                Str_Ok = RxProt_CHG(Str_Rx); // Prim. retira msg. da str. Str_Rx(protocolo CHG), depois checa estrutura

                if (Str_Ok != "")
                {
                    Recebido?.Invoke(Str_Ok);
                }
            }
            catch (Exception)
            {
            }
        }

        private void Leitura(object estado)
        {
            try
            {
                if (SerialPort.IsOpen && SerialPort.BytesToRead > 0)
                {
                    // The event args are null here; the handler never reads them.
                    SerialPort_DataReceived(SerialPort, null);
                }
            }
            catch (Exception)
            {
            }
            // Re-armed after every run, including runs that threw, so polling repeats every 50 ms.
            _Leitura.Change(50, System.Threading.Timeout.Infinite);
        }

        public string RxProt_CHG(string Data_Str)
        {
            int x, y, k, nlen;
            bool er = false;
            string Str;
            string Stx = Strings.Chr(DLE).ToString() + Strings.Chr(SOH);
            string Etx = Strings.Chr(DLE).ToString() + Strings.Chr(ETX);
            string Etx_Teste = Strings.Chr(DLE).ToString() + Strings.Chr(DLE) + Strings.Chr(ETX);
            string Stx_Teste = "";

            nlen = Data_Str.Length;

            int j = 1;
            do
            {
                // InStr is 1-based, so x is the 0-based index of the SOH.
                x = Strings.InStr(j, Data_Str, Stx, CompareMethod.Binary);

                if (x == 0)
                {
                    break;
                }

                // er is set when a start sits at the buffer's head, or when the three chars ending
                // at its SOH differ from Stx_Teste. A match resumes the search past it. If no
                // start is taken, the method returns "".
                if (x > 1)
                {
                    Str = Data_Str.Substring(x - 2, 3);

                    if (string.Compare(Str, Stx_Teste) == 0)
                    {
                        j = x + 1;
                    }
                    else
                    {
                        er = true;
                        break;
                    }
                }
                else
                {
                    er = true;
                    break;
                }
            } while (j < nlen);

            if (er == false)
            {
                return "";
            }

            j = x;
            er = false;

            do
            {
                // If no DLE ETX follows, the method returns "" and leaves Str_Rx whole, so a
                // partial frame waits for more data.
                y = Strings.InStr(j, Data_Str, Etx, CompareMethod.Binary);

                if (y == 0)
                {
                    break;
                }

                Str = Data_Str.Substring(y - 2, 3);
                // k walks back over the run of DLEs before the two chars that end in the candidate
                // DLE.
                for (k = y - 3; k >= 0 && Data_Str[k] == (char)DLE; k--) { }

                // A DLE ETX that follows a DLE with an even-length DLE run before it is a stuffed
                // data 0x10 plus 0x03, so the search goes on. In 10 01 41 10 10 03 … 10 03, the
                // first 10 03 is skipped because the run before it has zero DLEs. Otherwise the
                // frame ends here.
                if (string.Compare(Str, Etx_Teste) == 0 & (y - 3 - k) % 2 == 0)
                {
                    j = y + 1;
                }
                else
                {
                    er = true;
                    break;
                }
            } while (j < nlen);

            if (er == false)
            {
                return "";
            }

            // The text after ETX stays buffered. It is set before the checks below, so a frame
            // that fails them is still discarded.
            Str_Rx = Data_Str.Substring(y + 1);
            x = x + 1;
            // For 10 01 41 42 10 03, x=1 and y=5 become start 2 and length 2, giving "AB".
            y = y - (x + 1); // re-fazer calc. comprimento

            Str = Data_Str.Substring(x, y);
            nlen = Str.Length;

            j = 0;
            do
            {
                // Removes the first char of each DLE DLE pair, then steps past the kept one.
                x = Str.IndexOf(Strings.Chr(DLE), j);

                if (x > 0)
                {
                    Str = Str.Remove(x, 1);
                    j = x + 1;
                }
                else
                {
                    j = nlen;
                }
            } while (j < nlen - 1);

            nlen = Str.Length;
            for (j = 0; j <= nlen - 1; j++)
            {
                Dados[j] = Strings.Asc(Str.Substring(j, 1));
            }

            // The last two chars are the received CRC, low byte first.
            Str = Str.Substring(0, nlen - 2);
            Calcula_CRC(Str);

            if (Dword_L != Dados[nlen - 2] | Dword_H != Dados[nlen - 1])
            {
                Str = "";
            }

            // The payload must also begin with 0x7F 0xFE, or the method returns "".
            if (Dados[0] != 0x7F | Dados[1] != 0xFE)
            {
                Str = "";
            }

            return Str;
        }

        //----------------------------------------------------------------------
        private void Calcula_CRC(string Str)
        {
            long r;
            int i, j;
            // Initial value 0xFFFF with the reflected polynomial 0xA001 and no final XOR, as in
            // CRC-16/MODBUS. Dividing by 2 is the right shift.
            long CRCWord = 65535; // &hFFFF

            for (i = 0; i <= Str.Length - 1; i++)
            {
                j = Strings.Asc(Str.Substring(i, 1));
                CRCWord = CRCWord ^ j;

                for (j = 0; j <= 7; j++)
                {
                    r = CRCWord & 1;

                    CRCWord = CRCWord / 2;

                    if (r != 0)
                    {
                        CRCWord = CRCWord ^ 0xA001;
                    }
                }
            }

            // The result stays in the Dword fields; the returned string is not used.
            Conv_Dword(CRCWord, 2);
        }

        public string Conv_Dword(long Data, byte Tam)
        {
            string Str;
            // BitConverter follows the machine's byte order; on little-endian hardware index 0 is
            // the low byte.
            byte[] Intarray = BitConverter.GetBytes(Data);

            // Para trabalhar com woord
            Dword_U = Intarray[2];
            Dword_H = Intarray[1];
            Dword_L = Intarray[0];

            Str = Strings.Chr(Intarray[2]).ToString() + Strings.Chr(Intarray[1]) + Strings.Chr(Intarray[0]);
            // Keeps the last Tam of the three chars, so 0x1234 with Tam 2 gives 0x12 then 0x34; a
            // Tam above 3 throws.
            Str = Str.Substring(Str.Length - Tam);

            return Str;
        }
    }
}
