/*
 * Builds folder and file paths for the application and creates each folder along the way if it is
 * missing. It covers a shared data root under the machine-wide application data folder, and a
 * folder for faulty Excel exports under the user's documents.
 */
using System;
using System.IO;

namespace Model.Servis
{
    public static class KlasorServis
    {
        public static string UygulamaVerileriKökKlasörüGetir()
        {
            // This is the machine-wide folder rather than a per-user one, so every account on the
            // computer resolves to the same settings folder.
            var ortakApplicationData = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData);
            var ortakkokKlasorYolu = Path.Combine(ortakApplicationData, "Selviren");
            KlasörYoksaOluştur(ortakkokKlasorYolu);
            return ortakkokKlasorYolu;
        }

        private static void KlasörYoksaOluştur(string klasörYolu)
        {
            if (!Directory.Exists(klasörYolu))
            {
                Directory.CreateDirectory(klasörYolu);
            }
        }

        private static string KlasorYoluBirlestirVeYoksaOlustur(string ilkYol, string ikinciYol)
        {
            var birlestirilmisKlasorYolu = Path.Combine(ilkYol, ikinciYol);
            KlasörYoksaOluştur(birlestirilmisKlasorYolu);
            return birlestirilmisKlasorYolu;
        }


        private static string BelgelerKokKlasoruGetir()
        {
            var belgelerKlasoru = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments);
            return KlasorYoluBirlestirVeYoksaOlustur(belgelerKlasoru, "Selviren");
        }

        private static string HatalıExcelKlasoruGetir()
        {
            return KlasorYoluBirlestirVeYoksaOlustur(BelgelerKokKlasoruGetir(), "HatalıExcel");
        }

        public static string HataliExcelDosyaYoluGetir()
        {
            var hataliExcelKlasoru = HatalıExcelKlasoruGetir();
            // The name ends with the current UTC time in whole seconds since the Unix epoch, so
            // two calls within the same second return the same path.
            return Path.Combine(hataliExcelKlasoru, $"HatalıKayıtlar-{DateTimeOffset.UtcNow.ToUnixTimeSeconds()}.xlsx");
        }

    }
}
