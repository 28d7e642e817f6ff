/*
 * Tests SerialProtocol over a pair of linked pseudo-terminals made by socat. Cabo starts socat
 * once for the test class and kills it after the last test. The tests send frames from one end to
 * the other and check what arrives. They cover a round trip through the Recebido event, the exact
 * bytes Transmite writes, RxProt_CHG on frames built here, and Conv_Dword. Each test that opens a
 * port connects both ends to "Nenhuma" in a finally block, so the next test can open the same
 * paths.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.IO.Ports;
using System.Linq;
using System.Threading;
using Microsoft.VisualBasic;
using Serial.Com;
using Xunit;

namespace Ap_D304_Com.Tests
{
    // The two ends of a virtual null-modem cable (socat), as in the README's example.
    public sealed class Cabo : IDisposable
    {
        public readonly string A = "/tmp/d304_teste_a", B = "/tmp/d304_teste_b";
        private readonly Process socat;

        public Cabo()
        {
            // Each pty is raw with echo off, so bytes written at one link come out unchanged at
            // the other.
            socat = Process.Start(new ProcessStartInfo("socat", $"pty,raw,echo=0,link={A} pty,raw,echo=0,link={B}") { UseShellExecute = false });
            // Waits at most 50 × 100 ms = 5 s for both links to appear; if they don't, it goes on
            // anyway and the tests fail when they connect.
            for (int i = 0; i < 50 && !(File.Exists(A) && File.Exists(B)); i++) Thread.Sleep(100);
        }

        public void Dispose()
        {
            socat.Kill();
        }
    }

    public class SerialProtocolTests : IClassFixture<Cabo>
    {
        private readonly Cabo cabo;

        public SerialProtocolTests(Cabo cabo)
        {
            this.cabo = cabo;
        }

        /// <summary>
        /// Chr turns each number into one character of the ANSI code page, and Bytes reverses it
        /// with Asc. A frame written as bytes thus becomes the string form SerialProtocol takes,
        /// and comes back as bytes. For example, Texto(0x41, 0x10) gives "A" followed by the DLE
        /// character.
        /// </summary>
        private static string Texto(params int[] bytes)
        {
            return string.Concat(bytes.Select(b => Strings.Chr(b)));
        }

        private static int[] Bytes(string s)
        {
            return s.Select(c => Strings.Asc(c)).ToArray();
        }

        [Fact]
        public void Um_quadro_transmitido_chega_ao_outro_lado_pelo_evento_Recebido()
        {
            var central = new SerialProtocol();
            var programa = new SerialProtocol();
            string recebido = null;
            var chegou = new ManualResetEvent(false);
            programa.Recebido += s => { recebido = s; chegou.Set(); };
            // ConectaSerial returns the port name it opened, which the test uses as proof of
            // success.
            Assert.Equal(cabo.A, central.ConectaSerial(cabo.A));
            Assert.Equal(cabo.B, programa.ConectaSerial(cabo.B));
            try
            {
                // An alarm record at 12:03:10, and one at 03:10:10: an even run of 10s before a data 03 is escaped data, not the frame's end.
                // A record at 10:10:10: every 10 10 in a longer run gives one data 10.
                foreach (int[] dados in new[] { new[] { 0x7F, 0xFE, 0x06, 0xAA, 0x10, 0x03, 0x12, 0x80, 0xFF, 0x03 }, new[] { 0x7F, 0xFE, 0x08, 0x10, 0x10, 0x03, 0x03 }, new[] { 0x7F, 0xFE, 0x06, 0xAA, 0x10, 0x10, 0x10, 0x02, 0x01, 0x26, 0x80, 0x03 } })
                {
                    // Reset before each frame, so WaitOne waits for this frame and not for the
                    // previous one.
                    chegou.Reset();
                    central.Transmite(Texto(dados));
                    Assert.True(chegou.WaitOne(5000));
                    Assert.Equal(dados, Bytes(recebido));
                    // Dados can be longer than the frame, so only its first dados.Length entries
                    // are compared.
                    Assert.Equal(dados, programa.Dados.Take(dados.Length).ToArray());
                }
            }
            finally
            {
                central.ConectaSerial("Nenhuma");
                programa.ConectaSerial("Nenhuma");
            }
        }

        [Fact]
        public void Transmite_enquadra_dobra_o_DLE_e_poe_o_CRC_baixo_primeiro()
        {
            var central = new SerialProtocol();
            // Encoding.Default lets ReadExisting give back characters that Asc maps to the same
            // bytes.
            var porta = new SerialPort(cabo.B, 9600) { Encoding = System.Text.Encoding.Default };
            central.ConectaSerial(cabo.A);
            porta.Open();
            try
            {
                // CRC-16 (A001, start FFFF) of "123456789" is 4B37, sent low byte first.
                central.Transmite("123456789");
                // Gives the bytes time to cross the pty; ReadExisting only returns what has
                // already arrived.
                Thread.Sleep(500);
                // FF FF, then DLE 01 to open, the data, two CRC bytes, and DLE 03 to close.
                int[] esperado = new[] { 0xFF, 0xFF, 0x10, 0x01 }.Concat(Bytes("123456789")).Concat(new[] { 0x37, 0x4B, 0x10, 0x03 }).ToArray();
                Assert.Equal(esperado, Bytes(porta.ReadExisting()));

                // A 10 (DLE) in the data goes twice.
                central.Transmite(Texto(0x41, 0x10, 0x42));
                Thread.Sleep(500);
                int[] quadro = Bytes(porta.ReadExisting());
                Assert.Equal(new[] { 0xFF, 0xFF, 0x10, 0x01, 0x41, 0x10, 0x10, 0x42 }, quadro.Take(8).ToArray());
                // 4 header bytes, 41 10 10 42, 2 CRC bytes and 10 03 make 12. The CRC bytes are
                // only counted, not compared.
                Assert.Equal(12, quadro.Length);
            }
            finally
            {
                central.ConectaSerial("Nenhuma");
                porta.Close();
            }
        }

        [Fact]
        public void RxProt_CHG_le_o_quadro_e_recusa_CRC_ou_cabecalho_errados()
        {
            var p = new SerialProtocol();
            string dados = Texto(0x7F, 0xFE, 0x08, 0x10, 0x93);
            // CRC of the data, low byte first, from Conv_Dword's bytes after Transmite's own calculation.
            string quadro(string d, int ajuste)
            {
                long crc = 0xFFFF;
                foreach (int b in Bytes(d))
                {
                    crc ^= b;
                    // Reflected CRC-16, one bit per step with the lowest bit first: when the bit
                    // shifted out is 1, the value is XORed with A001.
                    for (int i = 0; i < 8; i++) crc = (crc & 1) != 0 ? (crc >> 1) ^ 0xA001 : crc >> 1;
                }
                // ajuste is XORed into the low CRC byte to spoil it. Every DLE in the data and the
                // CRC is then doubled, so 7F FE 08 10 93 goes out as 7F FE 08 10 10 93 plus the
                // CRC.
                string corpo = (d + Texto((int)(crc & 0xFF) ^ ajuste, (int)(crc >> 8))).Replace(Texto(0x10), Texto(0x10, 0x10));
                return Texto(0xFF, 0xFF, 0x10, 0x01) + corpo + Texto(0x10, 0x03);
            }

            // A valid frame gives back only the data, with the header, CRC and doubled DLE
            // removed. Dados[4] holds 93 once the 10 10 has become a single 10.
            Assert.Equal(dados, p.RxProt_CHG(quadro(dados, 0)));
            Assert.Equal(0x93, p.Dados[4]);
            // Only the CRC's lowest bit differs here, and that alone gives "".
            Assert.Equal("", p.RxProt_CHG(quadro(dados, 1)));
            // The CRC is correct here, so the "" comes from the 7F FD start: RxProt_CHG checks the
            // start of the data as well as the CRC.
            Assert.Equal("", p.RxProt_CHG(quadro(Texto(0x7F, 0xFD, 0x08, 0x01), 0)));
            Assert.Equal("", p.RxProt_CHG(Texto(0x7F, 0xFE, 0x08)));
        }

        [Fact]
        public void Conv_Dword_separa_os_bytes_e_devolve_os_ultimos()
        {
            var p = new SerialProtocol();
            // 0x012345 splits into Dword_U 01, Dword_H 23 and Dword_L 45. A count of 2 returns the
            // last two bytes, 23 45, as characters, and a count of 3 returns all three.
            Assert.Equal(Texto(0x23, 0x45), p.Conv_Dword(0x012345, 2));
            Assert.Equal(new byte[] { 0x01, 0x23, 0x45 }, new[] { p.Dword_U, p.Dword_H, p.Dword_L });
            Assert.Equal(Texto(0x01, 0x23, 0x45), p.Conv_Dword(0x012345, 3));
        }
    }
}
