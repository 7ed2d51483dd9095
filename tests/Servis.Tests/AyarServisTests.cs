using System;
using System.IO;
using Model.Servis;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace Servis.Tests
{
    /// <summary>
    /// The settings file lives where the program keeps it (CommonApplicationData, /usr/share on Mono) and the
    /// legacy XML path is relative on Mono, so each test runs in an empty working folder and puts the real
    /// settings file back afterwards.
    /// </summary>
    public class AyarServisTests : IDisposable
    {
        const string EskiXmlYolu = @"C:\asistan\Selviren.exe.config";
        readonly string jsonYolu = AyarServis.OrtakUygulamaAyarDosyaYoluGetir();
        readonly byte[] eskiJson;
        readonly string eskiKlasor = Environment.CurrentDirectory;
        readonly string calismaKlasoru = Path.Combine(Path.GetTempPath(), "ayarservis-" + Guid.NewGuid().ToString("N"));

        public AyarServisTests()
        {
            eskiJson = File.Exists(jsonYolu) ? File.ReadAllBytes(jsonYolu) : null;
            File.Delete(jsonYolu);
            Directory.CreateDirectory(calismaKlasoru);
            Environment.CurrentDirectory = calismaKlasoru;
        }

        public void Dispose()
        {
            Environment.CurrentDirectory = eskiKlasor;
            Directory.Delete(calismaKlasoru, true);
            if (eskiJson != null) File.WriteAllBytes(jsonYolu, eskiJson); else File.Delete(jsonYolu);
        }

        [Fact]
        public void IlkCalistirmaVarsayilanlariJsonaYazarIkincisiJsonuOkur()
        {
            var ilk = AyarServis.SelvirenAyarlarınıOku();

            Assert.Equal(3306, ilk.SqlServerPort);
            Assert.Equal(300, ilk.MaxWaitLoop);
            Assert.True(ilk.CheckQueueOnDialer);
            Assert.Equal("/data/monitor/", ilk.RecordingsDirectory);
            Assert.True(File.Exists(jsonYolu));

            File.WriteAllText(jsonYolu, File.ReadAllText(jsonYolu).Replace(ilk.ServerIp, "127.0.0.1").Replace("3306", "3307"));
            var ikinci = AyarServis.SelvirenAyarlarınıOku();

            Assert.Equal("127.0.0.1", ikinci.ServerIp);
            Assert.Equal(3307, ikinci.SqlServerPort);
        }

        [Fact]
        public void EskiXmlAyarindakiBozukDegerHataVerirVeJsonYazilmaz()
        {
            // On Mono the Windows path is one file name in the working folder (run without MONO_IOMAP, which
            // would write it under C:/asistan/ where File.Exists does not look).
            File.WriteAllText(EskiXmlYolu,
                "<configuration><applicationSettings><Selviren.My.MySettings>" +
                "<setting name=\"ServerIp\" serializeAs=\"String\"><value>127.0.0.1</value></setting>" +
                "<setting name=\"MaxWaitLoop\" serializeAs=\"String\"><value>çok</value></setting>" +
                "</Selviren.My.MySettings></applicationSettings></configuration>");

            Assert.Throws<FormatException>(() => AyarServis.SelvirenAyarlarınıOku());
            Assert.False(File.Exists(jsonYolu));
        }
    }
}
