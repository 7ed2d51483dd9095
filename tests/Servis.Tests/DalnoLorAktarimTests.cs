/*
 * Tests the DalnoLor import from start to finish. Each test builds up to three .xlsx reports
 * (risk, address, phone) with NPOI in its own temp folder. It runs
 * ExcelAktarServis.DalnoLorExcelIceriAktar against a freshly inserted group and records every
 * progress event in order. It then checks the Customers rows with plain MySQL queries and checks
 * the error workbook whose path an event carries. The constructor must create the folder, the
 * settings file and the group before any test runs, and Dispose removes them again. Calistir and
 * Musteriler each open a new connection per call.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Threading.Tasks;
using Model.Dto.Config;
using Model.Servis;
using MySql.Data.MySqlClient;
using NPOI.SS.UserModel;
using NPOI.XSSF.UserModel;
using Xunit;

namespace Servis.Tests
{
    /// <summary>
    /// Runs the DenizBank (DalnoLor) import through ExcelAktarServis and PhonebookContext against the MariaDB on
    /// 127.0.0.1:3306, each test in a Groups row of its own that is removed afterwards.
    /// </summary>
    public class DalnoLorAktarimTests : IDisposable
    {
        /// <summary>
        /// Both Musteriler and Calistir use this connection string, so the checks read the same
        /// phonebook database the service writes to.
        /// </summary>
        const string Baglanti = "server=127.0.0.1;user=asistan;database=phonebook;port=3306;password=YOUR_DB_PASSWORD;";
        /// <summary>
        /// The column order must match the positions in Risk: index 0 is DOSYA NO and index 1 is
        /// KAPANIŞ DURUMU, which KapanmisDosyaEklenmez overwrites.
        /// </summary>
        static readonly string[] RiskBasliklari = { "DOSYA NO", "KAPANIŞ DURUMU", "AD SOYAD", "BİRİME ATAMA VEYA DEVIR TARİHİ", "DOSYA NUMARASI", "GÜNCEL BAKİYE TOPLAMI", "İCRA DAİRESİ", "MÜŞTERİ NO", "TCKN", "ÜRÜN TİPİ", "VKN" };
        static readonly string[] AdresBasliklari = { "Dosya No", "Adres Tipi", "Adresi", "İlçe", "İl", "Baba Adı", "Doğum Tarihi", "Dosya Kapak Adı" };
        static readonly string[] TelefonBasliklari = { "Dosya No", "Telefon Numarası", "TELEFON TİPİ", "Telefon Tipi Açıklama" };

        /// <summary>
        /// xUnit builds a new instance for every test, so each test gets a separate folder and
        /// group.
        /// </summary>
        readonly string klasor = Path.Combine(Path.GetTempPath(), "dalnolor-" + Guid.NewGuid().ToString("N"));
        /// <summary>
        /// The constructor fills this from LAST_INSERT_ID, and every query and the cleanup are
        /// limited to it.
        /// </summary>
        readonly int grupId;
        /// <summary>
        /// Tests search this list by content, such as the event that carries the error file path or
        /// the last summary event.
        /// </summary>
        readonly List<Servis.ExcelAktarEventArgs> olaylar = new List<Servis.ExcelAktarEventArgs>();

        public DalnoLorAktarimTests()
        {
            Directory.CreateDirectory(klasor);
            // The program reads its server from the settings file; the start script writes it, this covers a bare run.
            if (!File.Exists(AyarServis.OrtakUygulamaAyarDosyaYoluGetir()))
            {
                // These are the same defaults that AyarServisTests expects on a first run, so a
                // bare run connects to the local server.
                AyarServis.OrtakUygulamaAyarlarıYaz(new UygulamaConfig { ServerIp = "127.0.0.1", SqlServerPort = 3306, MaxWaitLoop = 300, CheckQueueOnDialer = true, RecordingsDirectory = "/data/monitor/" });
            }
            // ExecuteScalar returns the SELECT's value because the INSERT yields no result set,
            // and Convert.ToInt32 turns that numeric value into an int.
            grupId = Convert.ToInt32(Calistir("INSERT INTO Groups (GroupName) VALUES (@ad); SELECT LAST_INSERT_ID();", ("@ad", "Test DalnoLor")));
        }

        public void Dispose()
        {
            // Customers are deleted before their Groups row, in one batch on one connection.
            Calistir("DELETE FROM Customers WHERE GroupId = @g; DELETE FROM Groups WHERE GroupId = @g;", ("@g", grupId));
            Directory.Delete(klasor, true);
            // The error workbooks are not written inside klasor, so they are deleted one by one
            // using the paths taken from the events.
            foreach (var yol in olaylar.Select(x => x.HataliExcelDosyaYolu).Where(x => x != null)) File.Delete(yol);
        }

        [Fact]
        public async Task RaporlarBirlesirYeniDosyalarEklenirHatalilarAyriDosyayaYazilir()
        {
            // This pre-existing DZ-3 row is what makes the sheet's DZ-3 row fail with "Zaten
            // kayıtlı".
            Calistir("INSERT INTO Customers (FileNo, GroupId, Name0) VALUES ('DZ-3', @g, 'Eski Kayıt')", ("@g", grupId));
            // The three rows are one valid file, one with an empty file number, and one that is
            // already in the group.
            var risk = Excel("risk",
                RiskBasliklari,
                Risk("DZ-1", "Ayşe Yılmaz", 1520.75m),
                Risk("", "Boş Dosya", 10m),
                Risk("DZ-3", "Zaten Var", 20m));
            // The second address row has no file number, and the test expects it to cause no error
            // row.
            var adres = Excel("adres", AdresBasliklari,
                new object[] { "DZ-1", "Ev", "Atatürk Cad. No:5", "Kadıköy", "İstanbul", "Mehmet", new DateTime(1980, 5, 2), "Yılmaz Dosyası" },
                new object[] { "", "İş", "Dosya No'suz Sok. 1", "Şişli", "İstanbul", "", null, "" });
            var telefon = Excel("telefon", TelefonBasliklari,
                new object[] { "DZ-1", "90 532 111 22 33", "GSM", "Cep Telefonu" },
                new object[] { "DZ-1", "2163334455", "EV", "Ev Telefonu" },
                new object[] { "DZ-1", "4441234", "IS", "İş Telefonu" },
                new object[] { "DZ-1", "4449876", "IS", "İş Telefonu" },
                new object[] { "", "5320000000", "GSM", "Cep Telefonu" });

            await Aktar(risk, adres, telefon);

            var kayitlar = Musteriler();
            // Only DZ-1 is new, and DZ-3 is still the row inserted before the import.
            Assert.Equal(new[] { "DZ-1", "DZ-3" }, kayitlar.Select(x => x["FileNo"]).OrderBy(x => x));
            var yeni = kayitlar.Single(x => (string)x["FileNo"] == "DZ-1");
            Assert.Equal("Ayşe Yılmaz", yeni["Name0"]);
            Assert.Equal("DERDEST", yeni["FileStatus"]);
            // The sheet holds a balance of 1520.75, and the test expects 1520 to be stored.
            Assert.Equal(1520, yeni["Total"]);
            Assert.Equal(0, yeni["Agent"]);
            // FileDate comes from the assignment-date column, which Risk always sets to
            // 15.03.2024.
            Assert.Equal(new DateTime(2024, 3, 15), yeni["FileDate"]);
            // The test expects each number normalized: "90 532 111 22 33" loses its spaces and its
            // leading 90 and gains a 0, giving 05321112233. "2163334455" and "4441234" just gain a
            // leading 0.
            Assert.Equal("05321112233", yeni["Phone0"]);
            Assert.Equal("02163334455", yeni["Phone1"]);
            Assert.Equal("04441234", yeni["Phone2"]);
            Assert.Equal("İstanbul", yeni["City"]);
            Assert.Equal("Mehmet", yeni["FatherName"]);
            Assert.Equal(new DateTime(1980, 5, 2), yeni["BirthDate"]);
            Assert.Equal("Yılmaz Dosyası", yeni["EkAlan1"]);
            // The note joins the address type, address, district and city, then the second IS
            // phone that did not fit a field, as type and raw number.
            Assert.Equal("Ev Atatürk Cad. No:5 Kadıköy İstanbul IS 4449876", yeni["Note"]);

            // Error rows come out in sheet order, and the address and phone rows without a file
            // number add none.
            Assert.Equal(new[] { ("", "Dosya No boş olamaz."), ("DZ-3", "Zaten kayıtlı") }, HataliSatirlar());
            Assert.Equal("Hatalı Kayıtlar : 2", olaylar.Single(x => x.HataliMesaj != null).HataliMesaj);
            // The total counts only the three risk rows.
            Assert.Equal("Eklenen Kayıt: 1 Hatalı Kayıt: 2 Toplam Kayıt: 3", olaylar.Last().OzetMesaj);
        }

        [Fact]
        public async Task MukerrerDosyaNodaIlkSatirEklenirSonrakiReddedilir()
        {
            // Both rows share DZ-7 within the same sheet, so duplicates are caught inside one
            // import and not only against the database.
            await Aktar(Excel("risk", RiskBasliklari, Risk("DZ-7", "İlk Satır", 1m), Risk("DZ-7", "İkinci Satır", 2m)), null, null);

            Assert.Equal(new object[] { "İlk Satır" }, Musteriler().Select(x => x["Name0"]));
            Assert.Equal(new[] { ("DZ-7", "Mükerrer dosya no") }, HataliSatirlar());
        }

        [Fact]
        public async Task KapanmisDosyaEklenmez()
        {
            var kapali = Risk("DZ-8", "Kapalı Dosya", 1m);
            // Index 1 is KAPANIŞ DURUMU, and Risk otherwise leaves it empty for an open file.
            kapali[1] = "KAPANDI";

            await Aktar(Excel("risk", RiskBasliklari, kapali), null, null);

            Assert.Empty(Musteriler());
            Assert.Equal(new[] { ("DZ-8", "Dosya Kapalı") }, HataliSatirlar());
            Assert.StartsWith("Yeni dosya bulunamadığından ekleme yapılmadı", olaylar.Single(x => x.KayitAktariliyor?.StartsWith("Yeni") == true).KayitAktariliyor);
        }

        [Fact]
        public async Task TelefonTipineGoreAlanlaraDagitilirFazlasiNotaYazilir()
        {
            // Eight phone rows for one file test how numbers are spread by type, with overflow
            // going to the note.
            var telefon = Excel("telefon", TelefonBasliklari,
                new object[] { "DZ-9", "2120000001", "IS", "İş Telefonu" },
                new object[] { "DZ-9", "2160000002", "EV", "Ev Telefonu" },
                new object[] { "DZ-9", "5300000003", "GSM", "Cep Telefonu" },
                new object[] { "DZ-9", "5300000004", "GSM", "Cep Telefonu" },
                new object[] { "DZ-9", "5300000005", "YAKIN", "Annesi" },
                new object[] { "DZ-9", "5300000006", "YAKIN", "Kardeşi" },
                new object[] { "DZ-9", "5300000007", "YAKIN", "Komşusu" },
                new object[] { "DZ-9", "5300000008", "YAKIN", "Arkadaşı" });

            await Aktar(Excel("risk", RiskBasliklari, Risk("DZ-9", "Telefonlu Kişi", 5m)), null, telefon);

            var k = Musteriler().Single();
            // GSM goes to Phone0, EV to Phone1 and IS to Phone2, each with a leading 0 added.
            Assert.Equal(("05300000003", "02160000002", "02120000001"), (k["Phone0"], k["Phone1"], k["Phone2"]));
            // The first three YAKIN rows fill Name3–Name5 and Phone3–Phone5, using the type
            // description as the name.
            Assert.Equal(("Annesi", "05300000005"), (k["Name3"], k["Phone3"]));
            Assert.Equal(("Kardeşi", "05300000006"), (k["Name4"], k["Phone4"]));
            Assert.Equal(("Komşusu", "05300000007"), (k["Name5"], k["Phone5"]));
            // The second GSM and the fourth YAKIN do not fit, so they go to the note as type and
            // number, without the leading 0.
            Assert.Equal("GSM 5300000004 YAKIN 5300000008", k["Note"]);
        }

        [Fact]
        public async Task YuzdenFazlaDosyaYuzerlikPartilerleSiraylaEklenir()
        {
            // This builds 150 rows, DZ-001 to DZ-150, with balances 1 to 150.
            var satirlar = Enumerable.Range(1, 150).Select(i => Risk("DZ-" + i.ToString("000"), "Kişi " + i, i)).ToArray();

            await Aktar(Excel("risk", RiskBasliklari, satirlar), null, null);

            // EF orders the rows inside one SaveChanges itself; the first batch holds the sheet's first 100 rows.
            var eklenenler = Musteriler().Select(x => (string)x["FileNo"]).ToList();
            Assert.Equal(150, eklenenler.Count);
            // Musteriler orders by RecId, so the first 100 ids belong to the first batch, and
            // their file numbers are compared as sets.
            Assert.Equal(satirlar.Take(100).Select(x => x[0]).OrderBy(x => x), eklenenler.Take(100).OrderBy(x => x));
            var ilerleme = olaylar.Select(x => x.KayitAktariliyor).Where(x => x != null && x.StartsWith("Kayıtlar Aktarılıyor : ")).ToList();
            // One progress event is expected after each 100-row batch, then a final line that
            // starts "150/150 dosya".
            Assert.Equal("Kayıtlar Aktarılıyor : 100 / 150", ilerleme[0]);
            Assert.Equal("Kayıtlar Aktarılıyor : 150 / 150", ilerleme[1]);
            Assert.StartsWith("Kayıtlar Aktarılıyor : 150/150 dosya ", ilerleme[2]);
        }

        /// <summary>
        /// The values follow the RiskBasliklari order, and the empty strings become blank cells in
        /// Excel.
        /// </summary>
        static object[] Risk(string dosyaNo, string adSoyad, decimal bakiye)
            => new object[] { dosyaNo, "", adSoyad, new DateTime(2024, 3, 15), "2024/123", bakiye, "İstanbul 5. İcra", "M001", "12345678901", "KMH", "" };

        async Task Aktar(string risk, string adres, string telefon)
        {
            // The handler is attached before the import starts, so every event the service raises
            // ends up in olaylar.
            var servis = new Servis.ExcelAktarServis();
            servis.DosyaGuncellemeDurumuEventHandler += (s, e) => olaylar.Add(e);
            await servis.DalnoLorExcelIceriAktar(risk, adres, telefon, grupId);
        }

        /// <summary>Writes a report the way the bank's export looks: a header row, then text, number and date cells.</summary>
        string Excel(string ad, string[] basliklar, params object[][] satirlar)
        {
            var kitap = new XSSFWorkbook();
            var sayfa = kitap.CreateSheet("Rapor");
            var tarihStili = kitap.CreateCellStyle();
            tarihStili.DataFormat = kitap.CreateDataFormat().GetFormat("dd.MM.yyyy");
            var baslik = sayfa.CreateRow(0);
            for (var i = 0; i < basliklar.Length; i++) baslik.CreateCell(i).SetCellValue(basliklar[i]);
            for (var r = 0; r < satirlar.Length; r++)
            {
                var satir = sayfa.CreateRow(r + 1);
                for (var i = 0; i < satirlar[r].Length; i++)
                {
                    var hucre = satir.CreateCell(i);
                    switch (satirlar[r][i])
                    {
                        // The date style makes the cell read back as a date and not as a plain
                        // number.
                        case DateTime tarih: hucre.SetCellValue(tarih); hucre.CellStyle = tarihStili; break;
                        case decimal sayi: hucre.SetCellValue((double)sayi); break;
                        // Empty strings and nulls match no case, so their cells are created but
                        // left blank.
                        case string metin when metin.Length > 0: hucre.SetCellValue(metin); break;
                    }
                }
            }
            var yol = Path.Combine(klasor, ad + ".xlsx");
            using (var akis = File.Create(yol)) kitap.Write(akis);
            return yol;
        }

        List<(string DosyaNo, string Hata)> HataliSatirlar()
        {
            // Single throws unless exactly one event carries an error file path.
            var yol = olaylar.Single(x => x.HataliExcelDosyaYolu != null).HataliExcelDosyaYolu;
            IWorkbook kitap;
            using (var akis = File.OpenRead(yol)) kitap = new XSSFWorkbook(akis);
            var sayfa = kitap.GetSheet("Hatalı Kayıtlar");
            var basliklar = sayfa.GetRow(0).Cells.Select(x => x.StringCellValue).ToList();
            // A column is found by its header text, and a missing cell reads as "".
            string Deger(IRow satir, string baslik) => satir.GetCell(basliklar.IndexOf(baslik))?.StringCellValue ?? "";
            // LastRowNum is the zero-based index of the last row, so with two error rows it is 2
            // and rows 1 and 2 are read.
            return Enumerable.Range(1, sayfa.LastRowNum).Select(sayfa.GetRow).Select(x => (Deger(x, "DOSYA NO"), Deger(x, "Hata Mesajı"))).ToList();
        }

        List<Dictionary<string, object>> Musteriler()
        {
            using (var baglanti = new MySqlConnection(Baglanti))
            using (var komut = new MySqlCommand("SELECT * FROM Customers WHERE GroupId = @g ORDER BY RecId", baglanti))
            {
                komut.Parameters.AddWithValue("@g", grupId);
                baglanti.Open();
                using (var okuyucu = komut.ExecuteReader())
                {
                    var liste = new List<Dictionary<string, object>>();
                    while (okuyucu.Read())
                    {
                        // Each row becomes a map from column name to value, with DBNull turned
                        // into null so the checks can compare against null.
                        liste.Add(Enumerable.Range(0, okuyucu.FieldCount).ToDictionary(okuyucu.GetName, i => okuyucu.IsDBNull(i) ? null : okuyucu.GetValue(i)));
                    }
                    return liste;
                }
            }
        }

        /// <summary>
        /// Each call uses its own connection, and it returns the first column of the first result,
        /// or null for statements that return no rows.
        /// </summary>
        static object Calistir(string sql, params (string Ad, object Deger)[] parametreler)
        {
            using (var baglanti = new MySqlConnection(Baglanti))
            using (var komut = new MySqlCommand(sql, baglanti))
            {
                foreach (var (ad, deger) in parametreler) komut.Parameters.AddWithValue(ad, deger);
                baglanti.Open();
                return komut.ExecuteScalar();
            }
        }
    }
}
