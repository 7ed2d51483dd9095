/*
 * Imports customer files into the Customers table for one group from a required risk report and
 * optional address and phone reports. Risk rows are numbered, split into invalid rows and rows
 * unique by file number, then mapped into AsistanExcelDto records keyed by that number. The
 * address and phone reports only fill in fields on records already in that map. Files already
 * stored for the group are rejected, new ones are inserted in batches, and all rejected rows are
 * written to an error workbook. Progress, error and summary messages reach listeners through
 * DosyaGuncellemeDurumuEventHandler.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Threading.Tasks;
using Ganss.Excel;
using Humanizer;
using Humanizer.Localisation;
using Microsoft.EntityFrameworkCore;
using Model.Data;
using Model.Data.Tablo;
using Model.Dto.Excel.Asistan;
using Model.Dto.Excel.Dalnolor;
using Model.Servis;

namespace Servis
{
    public class ExcelAktarServis
    {
        /// <summary>
        /// Raised many times during one import; each raise fills only some ExcelAktarEventArgs
        /// properties, so listeners must check which one is set.
        /// </summary>
        public event EventHandler<ExcelAktarEventArgs> DosyaGuncellemeDurumuEventHandler;

        public async Task DalnoLorExcelIceriAktar(string riskRaporuDosyaYolu, string adresBilgileriRaporuDosyaYolu, string telefonBilgileriRaporuDosyaYolu, int grupId)
        {
            // Timed from the start so the closing messages can report the whole run, Excel reading
            // included.
            var kronometre = new Stopwatch();
            kronometre.Restart();
            // Collects every rejected risk row: rows flagged invalid, duplicate file numbers and
            // files already in the database.
            var hatalıKayıtlar = new List<RiskRaporuExcelDto>();
            void DosyaGuncellemeDurumuEventHandlerYay(string mesaj)
            {
                DosyaGuncellemeDurumuEventHandler?.Invoke(this, new ExcelAktarEventArgs { KayitAktariliyor = mesaj });
            }
            DosyaGuncellemeDurumuEventHandlerYay("Excel içeri aktarılıyor");
            #region Excel Okuma İşlemleri
            var excelMapper = new ExcelMapper();

            // With no risk report nothing is read or saved, and only a message is raised; the two
            // other reports are never required.
            if(File.Exists(riskRaporuDosyaYolu) == false)
            {
                DosyaGuncellemeDurumuEventHandlerYay("Risk raporu dosyası bulunamadığından işlem yapılmadı");
                return;
            }

            DosyaGuncellemeDurumuEventHandlerYay("Risk raporu okunuyor");
            var riskRaporuKayıtlar = (await excelMapper.FetchAsync<RiskRaporuExcelDto>(riskRaporuDosyaYolu)).ToList();

            var toplamKayıtSayısı = riskRaporuKayıtlar.Count;
            // Sira keeps each row's position in the sheet, so inserts and the error workbook
            // follow the Excel order.
            for(var i = 0;i < toplamKayıtSayısı; i++)
            {
                riskRaporuKayıtlar[i].Sira = i;
            }

			var hatalıRiskRaporuKayıtları = riskRaporuKayıtlar.Where(x => x.HataliMi).ToList();
	        hatalıKayıtlar.AddRange(hatalıRiskRaporuKayıtları);

            var hatasızRiskRaporuKayıtları = new Dictionary<string,RiskRaporuExcelDto>();
            // The first row for a file number wins; if file "A" is on rows 3 and 7, row 7 is
            // marked "Mükerrer dosya no" and rejected.
            foreach(var kayit in riskRaporuKayıtlar.Where(x => !x.HataliMi))
            {
                if(hatasızRiskRaporuKayıtları.ContainsKey(kayit.DosyaNo))
                {
                    kayit.HataliMi = true;
                    kayit.HataMesaji = "Mükerrer dosya no";
                    hatalıKayıtlar.Add(kayit);
                    continue;
                }
                hatasızRiskRaporuKayıtları.Add(kayit.DosyaNo,kayit);
            }

            // Keys come from a dictionary, so ToDictionary on FoyNo cannot meet duplicates.
            var dosyalar = hatasızRiskRaporuKayıtları.Select(x => new AsistanExcelDto
            {
                FoyNo = x.Value.DosyaNo ,
                HukukiDurumu  = x.Value.HukukiDurumu,
                IcraDairesi  = x.Value.IcraDairesi,
                EsasNo  = x.Value.DosyaNumarasi,
                DosyaTarihi  = x.Value.BirimeAtamaVeyaDevirTarihi,
                DosyaTuru  = x.Value.UrunTipi,
                MusteriNo  = x.Value.MusteriNo,
                AdiSoyadi  = x.Value.AdSoyad,
                TcKimlikNo  = x.Value.Tckn,
                BorcTutari = x.Value.GuncelBakiyeToplami,
                EkAlan2  = x.Value.Vkn,
                Sira = x.Value.Sira
            }).ToDictionary(x => x.FoyNo);
            #region Adres bilgileri raporu okunuyor
            if(File.Exists(adresBilgileriRaporuDosyaYolu))
            {
                DosyaGuncellemeDurumuEventHandlerYay("Adres bilgileri raporu okunuyor");
                var adresRaporu = (await excelMapper.FetchAsync<AdresRaporu>(adresBilgileriRaporuDosyaYolu)).ToList();
                foreach(var kayit in adresRaporu)
                {
                    // Rows with no file number, or one that is not among the kept files, are
                    // skipped, so the report cannot add files.
                    if(kayit.DosyaNo != null && dosyalar.TryGetValue(kayit.DosyaNo,out var dosya))
                    {
                        var adresBilgileri = new List<string>();
                        if(string.IsNullOrWhiteSpace(kayit.AdresTipi) == false)
                        {
                            adresBilgileri.Add(kayit.AdresTipi.Trim());
                        }
                        if(string.IsNullOrWhiteSpace(kayit.Adresi) == false)
                        {
                            adresBilgileri.Add(kayit.Adresi.Trim());
                        }
                        if(string.IsNullOrWhiteSpace(kayit.Ilce) == false)
                        {
                            adresBilgileri.Add(kayit.Ilce.Trim());
                        }
                        if(string.IsNullOrWhiteSpace(kayit.Il) == false)
                        {
                            adresBilgileri.Add(kayit.Il.Trim());
                        }
                        // These fields are overwritten by each matching row, so for a file with
                        // several addresses the last row's values remain.
                        dosya.DogumTarihi = kayit.DogumTarihi;
                        dosya.BabaAdi = kayit.BabaAdi;
                        dosya.Sehir = kayit.Il;
                        dosya.EkAlan1 = kayit.DosyaKapakAdi;
                        // Address parts are appended to the note with a space and then trimmed, so
                        // a null note plus type "Ev" and city "İzmir" becomes "Ev İzmir", and a
                        // row with no address parts leaves the note unchanged.
                        dosya.Not += " " + string.Join(" ",adresBilgileri);
                        dosya.Not = dosya.Not.Trim();                        
                    }
                }
            }
			#endregion
            #region Telefon bilgileri raporu okunuyor
            if(File.Exists(telefonBilgileriRaporuDosyaYolu))
            {
                DosyaGuncellemeDurumuEventHandlerYay("Telefon bilgileri raporu okunuyor");
                var telefonRaporu = (await excelMapper.FetchAsync<TelefonRaporu>(telefonBilgileriRaporuDosyaYolu)).ToList();
                foreach(var kayit in telefonRaporu)
                {
                    if(kayit.DosyaNo != null && dosyalar.TryGetValue(kayit.DosyaNo,out var dosya))
                    {
                        bool notaEklenecek = false;
                        // The three fixed type texts must match exactly; the first number of each
                        // type fills its field and later ones go to the note.
                        if(kayit.TelefonTipiAciklama == "İş Telefonu")
                        {
                            if(string.IsNullOrWhiteSpace(dosya.IsTelefonu))
                            {
                                dosya.IsTelefonu = kayit.TelefonNumarasi;
                            }
                            else
                            {
                                notaEklenecek = true;
                            }
                        }
                        else if(kayit.TelefonTipiAciklama == "Ev Telefonu")
                        {
                            if(string.IsNullOrWhiteSpace(dosya.EvTelefonu))
                            {
                                dosya.EvTelefonu = kayit.TelefonNumarasi;
                            }
                            else
                            {
                                notaEklenecek = true;
                            }
                        }
                        else if(kayit.TelefonTipiAciklama == "Cep Telefonu")
                        {
                            if(string.IsNullOrWhiteSpace(dosya.CepTelefonu))
                            {
                                dosya.CepTelefonu = kayit.TelefonNumarasi;
                            }
                            else 
                            {
                                notaEklenecek = true;
                            }
                        }                        
                        else if(string.IsNullOrWhiteSpace(dosya.BirinciYakiniTelefon))
                        {
                            dosya.BirinciYakini = kayit.TelefonTipiAciklama;
                            dosya.BirinciYakiniTelefon = kayit.TelefonNumarasi;
                        }
                        else if(string.IsNullOrWhiteSpace(dosya.IkinciYakiniTelefon))
                        {
                            dosya.IkinciYakini = kayit.TelefonTipiAciklama;
                            dosya.IkinciYakiniTelefon = kayit.TelefonNumarasi;
                        }
                        else if(string.IsNullOrWhiteSpace(dosya.UcuncuYakiniTelefon))
                        {
                            dosya.UcuncuYakini = kayit.TelefonTipiAciklama;
                            dosya.UcuncuYakiniTelefon = kayit.TelefonNumarasi;
                        }
                        else 
                        {
                            notaEklenecek = true;
                        }
                        // Numbers that found no field are kept in the note as type and number,
                        // joined and trimmed as for addresses.
                        if(notaEklenecek)
                        {
                            var telefonBilgileri = new List<string>();
                            if(string.IsNullOrWhiteSpace(kayit.TelefonTipi) == false)
                            {
                                telefonBilgileri.Add(kayit.TelefonTipi.Trim());
                            }
                            if(string.IsNullOrWhiteSpace(kayit.TelefonNumarasi) == false)
                            {
                                telefonBilgileri.Add(kayit.TelefonNumarasi.Trim());
                            }
                            dosya.Not += " " + string.Join(" ",telefonBilgileri);
                            dosya.Not = dosya.Not.Trim();
                        }
                    }
                }
            }
            #endregion
            #endregion
            // One context serves the duplicate check and all inserts and is disposed when the
            // import ends.
            using(var db = new PhonebookContext())
            {
				#region Daha önce eklenmiş dosyalar kontrol ediliyor
				DosyaGuncellemeDurumuEventHandlerYay("Daha önce eklenmiş dosyalar kontrol ediliyor");

                var dosyaNolar = dosyalar.Select(x => x.Key).ToArray();
                // Only file numbers from this import in this group are fetched, so the same file
                // number under another group counts as new.
                var kayıtlıDosyalar = await db.Customers.Where(x => x.GroupId == grupId && dosyaNolar.Contains(x.FileNo)).Select(x => x.FileNo).ToListAsync();
				var dahaÖnceKaydedilmiş = hatasızRiskRaporuKayıtları.Where(x => kayıtlıDosyalar.Contains(x.Value.DosyaNo));
				foreach (var kayit in dahaÖnceKaydedilmiş)
				{
					kayit.Value.HataMesaji = "Zaten kayıtlı";
				}
	            hatalıKayıtlar.AddRange(dahaÖnceKaydedilmiş.Select(x=> x.Value));
				#endregion

				#region Yeni Dosyalar Eklenir
				// Sorting by Sira makes batches insert in the sheet's row order.
				var yeniDosyalar = dosyalar.Values.Where(x => kayıtlıDosyalar.Contains(x.FoyNo) == false).OrderBy(x => x.Sira).ToList();
                var eklenecekDosyaSayısı = yeniDosyalar.Count;
                var eklenenKayıtSayısı = 0;
                if(eklenecekDosyaSayısı > 0)
                {
                    DosyaGuncellemeDurumuEventHandlerYay($"{eklenecekDosyaSayısı} adet yeni dosya bulundu.");
                    // Files are saved 100 at a time, so 250 new files take three batches of 100,
                    // 100 and 50, and batches already saved stay saved if a later one fails.
                    var eklemeSayfaBoyu = 100;
                    // The loop runs at least once, which holds because the count was checked
                    // above.
                    do
                    {
                        var kayıtlanacakOlanlar = yeniDosyalar.Take(eklemeSayfaBoyu).Select(x => new Customer
                        {
                            FileNo  = x.FoyNo, 
                            GroupId = grupId,
                            FileStatus  = x.HukukiDurumu,
                            IcraDairesi  = x.IcraDairesi,
                            EsasNo  = x.EsasNo,
                            FileDate  = x.DosyaTarihi,
                            FileType  = x.DosyaTuru,
                            FileAccount  = x.MusteriNo,
                            Name0  = x.AdiSoyadi,
                            TcNo  = x.TcKimlikNo,
                            BirthDate  = x.DogumTarihi,
                            FatherName  = x.BabaAdi,
                            City  = x.Sehir,
                            Phone0  = x.CepTelefonu,
                            Phone1  = x.EvTelefonu,
                            Phone2  = x.IsTelefonu,
                            Phone3  = x.BirinciYakiniTelefon,
                            Name3  = x.BirinciYakini,
                            Phone4  = x.IkinciYakiniTelefon,
                            Name4  = x.IkinciYakini,
                            Phone5  = x.UcuncuYakiniTelefon,
                            Name5  = x.UcuncuYakini,
                            Total = (int)x.BorcTutari,
                            EkAlan1 = x.EkAlan1,
                            EkAlan2 = x.EkAlan2,
                            Note = x.Not,
                            Agent = 0
                        }).ToArray();
                        var eklenecekKayıtSayısı = kayıtlanacakOlanlar.Length;

                        await db.Customers.AddRangeAsync(kayıtlanacakOlanlar);
                        await db.SaveChangesAsync();
                        
                        // Removing the saved batch from the front lets the next Take pick up the
                        // following rows.
                        yeniDosyalar.RemoveRange(0,eklenecekKayıtSayısı);
                        eklenenKayıtSayısı += eklenecekKayıtSayısı;
                        DosyaGuncellemeDurumuEventHandlerYay($"Kayıtlar Aktarılıyor : {eklenenKayıtSayısı} / {eklenecekDosyaSayısı}");
                    }
                    while(yeniDosyalar.Count != 0);
                    // Humanize(2, minUnit: Second) shows at most two units, with seconds as the
                    // smallest.
                    DosyaGuncellemeDurumuEventHandlerYay($"Kayıtlar Aktarılıyor : {eklenenKayıtSayısı}/{eklenecekDosyaSayısı} dosya {kronometre.Elapsed.Humanize(2, minUnit: TimeUnit.Second)} içinde tamamlandı");
                }
                else
                {
                    DosyaGuncellemeDurumuEventHandlerYay($"Yeni dosya bulunamadığından ekleme yapılmadı, {kronometre.Elapsed.Humanize(2, minUnit: TimeUnit.Second)} içinde tamamlandı");
                }
				#endregion
				#region Hatalı Kayıtlar Loglanır
				var hatalıKayıtSayısı = hatalıKayıtlar.Count;
				if (hatalıKayıtSayısı > 0)
				{
					// Error rows are saved in their original sheet order to the path KlasorServis
					// gives, and listeners get that path with the count.
					var hataliDosyaYolu = KlasorServis.HataliExcelDosyaYoluGetir();
					new ExcelMapper().Save(hataliDosyaYolu, hatalıKayıtlar.OrderBy(x => x.Sira), "Hatalı Kayıtlar");
					DosyaGuncellemeDurumuEventHandler?.Invoke(this, new ExcelAktarEventArgs { HataliMesaj = $"Hatalı Kayıtlar : {hatalıKayıtlar.Count}", HataliExcelDosyaYolu = hataliDosyaYolu });
				}
				#endregion
				// The summary is raised at the end of every run that got past the risk report
				// check, including runs with nothing added.
				DosyaGuncellemeDurumuEventHandler?.Invoke(this, new ExcelAktarEventArgs { OzetMesaj = $"Eklenen Kayıt: {eklenenKayıtSayısı} Hatalı Kayıt: {hatalıKayıtSayısı} Toplam Kayıt: {toplamKayıtSayısı}" });
            }
        }
    }
    /// <summary>
    /// Carries one kind of message per raise: progress text, the error count with the error
    /// workbook path, or the final summary.
    /// </summary>
    public class ExcelAktarEventArgs : EventArgs 
    {
        public string KayitAktariliyor { get; set; }
        public string HataliExcelDosyaYolu { get; set; }
        public string HataliMesaj { get; set; }
        public string OzetMesaj { get; set; }
    }
}
