/*
 * Builds an AramaListeEkleApiDto call list in two steps. Oluştur fills the list header and stores
 * the number-type choice and the transfer flag in fields. Each later KisiEkle call turns one
 * customer's raw phone values into a Kisi and appends it, so Oluştur must run first; calling it
 * again starts a new DTO.
 */
using System;
using Model.Dto.Api.AramaListeler;

namespace Servis.Api
{
    public class AramaListeServis
    {
        AranacakNumara aranacakNumara;
        bool onceTemsilciyeAktar;
        AramaListeEkleApiDto aramaListeEkleApiDto;
        /// <summary>
        /// Both dates are cut to midnight, and the hour and minute strings are added if not blank,
        /// so hour "9" and minute "30" give 09:30 on that day. byte.Parse throws on non-numeric
        /// text or values above 255.
        /// </summary>
        public void Oluştur(  string ad, object durumId, DateTime baslangicTarih, string baslangicSaat,string baslangicDakika , DateTime bitisTarih, string bitisSaat,string bitisDakika, decimal kanalSayisi, decimal denemeSayisi, object kisininAranacakNumaraları, bool temsilciyeAktar ) 
        {
            baslangicTarih = baslangicTarih.Date;
            bitisTarih = bitisTarih.Date;
            // durumId must be a boxed numeric string; only 1 sets Aktif, and any other value
            // leaves it at its default.
            var indeks = int.Parse((string)durumId);
            aramaListeEkleApiDto = new AramaListeEkleApiDto();
            if(indeks == 1)
            {
                aramaListeEkleApiDto.Aktif = true;
            }
            aramaListeEkleApiDto.Ad = ad;
            aramaListeEkleApiDto.AramaTip = 2;
            if(string.IsNullOrWhiteSpace(baslangicSaat) == false)
            {
                var saat = byte.Parse(baslangicSaat);
                baslangicTarih = baslangicTarih.AddHours(saat); 
            }
            if(string.IsNullOrWhiteSpace(baslangicDakika) == false)
            {
                var dakika = byte.Parse(baslangicDakika);
                baslangicTarih = baslangicTarih.AddMinutes(dakika); 
            }
            aramaListeEkleApiDto.BaslangicTarih = baslangicTarih;
            if(string.IsNullOrWhiteSpace(bitisSaat) == false)
            {
                var saat = byte.Parse(bitisSaat);
                bitisTarih = bitisTarih.AddHours(saat); 
            }
            if(string.IsNullOrWhiteSpace(bitisDakika) == false)
            {
                var dakika = byte.Parse(bitisDakika);
                bitisTarih = bitisTarih.AddMinutes(dakika); 
            }
            aramaListeEkleApiDto.BitisTarih = bitisTarih;
            aramaListeEkleApiDto.KanalSayisi = (int)kanalSayisi;
            aramaListeEkleApiDto.DenemeSayisi = (int)denemeSayisi;

            // The number-type choice arrives as a numeric string and is cast to AranacakNumara,
            // which KisiEkle uses to pick phones.
            aranacakNumara = (AranacakNumara)int.Parse((string)kisininAranacakNumaraları);
            onceTemsilciyeAktar = temsilciyeAktar;
        }
        public void KisiEkle(object musteriId, object temsilciDahili, object cepTelefonu, object isTelefonu, object evTelefonu, object ilkYakiniTelefon, object ikinciYakiniTelefon, object ucuncuYakiniTelefon)
        {
            var kisi = new Kisi();
            // The internal number is read only when transfer to an agent was chosen in Oluştur.
            if(onceTemsilciyeAktar)
            {
                kisi.AktarilacakNumara = (long)temsilciDahili;
            }
            kisi.BenzersizKisiId = musteriId.ToString();
            // Tumu adds all six phones with priorities 1 to 6 in argument order; a single-type
            // choice adds that phone at priority 1; any other choice adds the person with no
            // phones.
            if(aranacakNumara == AranacakNumara.Tumu)
            {
                // Tüm numara tiplerine aranır
                KisiyeTelefonEkle(cepTelefonu, 1, kisi);
                KisiyeTelefonEkle(isTelefonu, 2, kisi);
                KisiyeTelefonEkle(evTelefonu, 3, kisi);
                KisiyeTelefonEkle(ilkYakiniTelefon, 4, kisi);
                KisiyeTelefonEkle(ikinciYakiniTelefon, 5, kisi);
                KisiyeTelefonEkle(ucuncuYakiniTelefon, 6, kisi);
            }
            if(aranacakNumara == AranacakNumara.CepTelefonu)
            {
                KisiyeTelefonEkle(cepTelefonu, 1, kisi);
            }
            if(aranacakNumara == AranacakNumara.IsTelefonu)
            {
                KisiyeTelefonEkle(isTelefonu, 1, kisi);
            }
            if(aranacakNumara == AranacakNumara.EvTelefonu)
            {
                KisiyeTelefonEkle(evTelefonu, 1, kisi);
            }
            aramaListeEkleApiDto.Kisi.Add(kisi);
        }
        static void KisiyeTelefonEkle(object telefonDegeri, byte oncelik, Kisi kisi)
        {
            var telefon = ObjedenTelefonLongÇevir(telefonDegeri);
            if(telefon != null)
            {
                kisi.Telefon.Add(new Telefon { Numara = telefon.Value, Oncelik = oncelik });
            }
        }
        /// <summary>
        /// Returns null for null, blank or non-numeric text; parsing drops leading zeros, so "0123"
        /// becomes 123.
        /// </summary>
        static long? ObjedenTelefonLongÇevir(object telefonDegeri)
        {
            string numara = (string)telefonDegeri;
            if(string.IsNullOrWhiteSpace(numara) == false && long.TryParse(numara, out var telefon))
            {
                return telefon;
            }
            return null;
        }
    }
}
