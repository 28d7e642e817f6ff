// Two SerialProtocol instances on the two ends of a virtual null-modem cable: one sends a frame
// with Transmite, the other raises Recebido with its data in Dados, as the program and the D162 do.
// Usage: mono Exemplo.exe PORT_A PORT_B   (socat makes the pair, see README)
using System;
using System.Threading;
using Serial.Com;

namespace Ap_D304_Com.Exemplo
{
    internal static class Program
    {
        private static int Main(string[] args)
        {
            var central = new SerialProtocol();
            var programa = new SerialProtocol();
            var recebido = new ManualResetEvent(false);

            Console.WriteLine("Portas:");
            for (int i = 0; central.Portas(i) != ""; i++) Console.WriteLine("  " + central.Portas(i));

            Console.WriteLine("Conectado: " + central.ConectaSerial(args[0]) + " e " + programa.ConectaSerial(args[1]));
            programa.Recebido += str =>
            {
                var dados = new string[str.Length];
                for (int i = 0; i < str.Length; i++) dados[i] = programa.Dados[i].ToString("X2");
                Console.WriteLine("Recebido: " + string.Join(" ", dados));
                recebido.Set();
            };

            // 7F FE, message 6 (poll) with a record 170 at 12:03:10: a DLE (10) before a 03 and bytes
            // above 127 in the data, each byte a character of the ANSI code page, as the program's Chr makes them.
            byte[] bytes = { 0x7F, 0xFE, 0x06, 0xAA, 0x10, 0x03, 0x12, 0x15, 0x12, 0x26, 0x80, 0x03 };
            string quadro = "";
            foreach (byte b in bytes) quadro += Microsoft.VisualBasic.Strings.Chr(b);
            Console.WriteLine("Transmite: " + BitConverter.ToString(bytes).Replace("-", " "));
            central.Transmite(quadro);

            bool ok = recebido.WaitOne(5000);
            central.ConectaSerial("Nenhuma");
            programa.ConectaSerial("Nenhuma");
            if (!ok) Console.WriteLine("Nada recebido.");
            return ok ? 0 : 1;
        }
    }
}
