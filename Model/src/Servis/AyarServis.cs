/*
 * Loads and saves the shared application settings. The settings live as JSON in the shared data
 * folder supplied by KlasorServis. SelvirenAyarlarınıOku reads that file when it exists. Otherwise
 * it builds the values from a legacy XML config file or from built-in defaults, then writes the
 * JSON so that later calls take the first path. Both writers serialize indented JSON and overwrite
 * the target file.
 */
using Model.Dto.Config;
using System.Collections.Generic;
using System.IO;
using System.IO.Compression;
using System.Text.Json;
using System.Xml;
using System.Xml.Serialization;

namespace Model.Servis
{
    public static class AyarServis
    {
        /// <summary>
        /// Throws if the file is missing, so callers should check it exists first, as
        /// SelvirenAyarlarınıOku does. Deserialize throws on malformed JSON.
        /// </summary>
        public static UygulamaConfig OrtakUygulamaAyarlarıOku()
        {
            var ayarlarJson = File.ReadAllText(OrtakUygulamaAyarDosyaYoluGetir());

            return JsonSerializer.Deserialize<UygulamaConfig>(ayarlarJson);
        }

        /// <summary>
        /// Getting the root folder also creates it if it is absent, so writing to the returned path
        /// does not fail on a missing directory.
        /// </summary>
        public static string OrtakUygulamaAyarDosyaYoluGetir()
        {
            var ortakKokDataKlasorYolu = KlasorServis.UygulamaVerileriKökKlasörüGetir();
            return OrtakUygulamaAyarDosyasıYoluGetir(ortakKokDataKlasorYolu);
        }

        public static string OrtakUygulamaAyarDosyasıYoluGetir(string ortakDataKlasörYolu)
        {
            return Path.Combine(ortakDataKlasörYolu, "uygulama-ayarlari.json");
        }

        public static void OrtakUygulamaAyarlarıYaz(UygulamaConfig uygulamaConfig)
        {
            File.WriteAllText(
                OrtakUygulamaAyarDosyaYoluGetir(),
                JsonSerializer.Serialize(uygulamaConfig, new JsonSerializerOptions
                {
                    WriteIndented = true
                })
                );
        }


        /// <summary>
        /// Same as the other overload, but writes to a path the caller supplies instead of the
        /// shared folder.
        /// </summary>
        public static void OrtakUygulamaAyarlarıYaz(UygulamaConfig uygulamaConfig,string ortakBağlantıAyarDosyasıYolu)
        {
            File.WriteAllText(
                ortakBağlantıAyarDosyasıYolu,
                JsonSerializer.Serialize(uygulamaConfig, new JsonSerializerOptions
                {
                    WriteIndented = true
                })
                );
        }


        public static UygulamaConfig SelvirenAyarlarınıOku()
        {
            // Once the JSON file exists, the XML file and the defaults below are no longer
            // consulted.
            if (File.Exists(OrtakUygulamaAyarDosyaYoluGetir()))
            {
                return OrtakUygulamaAyarlarıOku();
            }


            // Fallback values, used only when the legacy config file at this fixed path does not
            // exist.
            var asistanConfigDosyasi = @"C:\asistan\Selviren.exe.config";
            var asistanSettingList = new List<Setting>
            {
                    new Setting
                    {
                         Name="RecordingsDirectory",
                         Value="/data/monitor/"
                    },
                    new Setting
                    {
                        Name="ShowOnlyMissedCallRepor",
                        Value="False"
                    },

                     new Setting
                    {
                        Name="MaxWaitLoop",
                        Value="300"
                    },
                     new Setting
                    {
                        Name="CheckQueueOnDialer",
                        Value="True"
                    },
                   new Setting
                    {
                        Name="SqlServerPort",
                        Value="3306"
                    },

                   new Setting
                    {
                        Name="AutoExcelBackup",
                        Value="False"
                    },
                   new Setting
                    {
                        Name="ServerIp",
                        Value="203.0.113.10"
                    },
            };

            // When the legacy file exists, its settings list replaces the defaults as a whole
            // rather than merging with them, so any setting it lacks keeps the UygulamaConfig
            // default of null, false or 0.
            if (File.Exists(asistanConfigDosyasi))
            {
                var asistanConfigFileText = File.ReadAllText(asistanConfigDosyasi);
                var xml = new XmlDocument();
                // Turns off resolution of external resources that the document refers to while it
                // loads.
                xml.XmlResolver = null;
                xml.LoadXml(asistanConfigFileText);
                // Throws NullReferenceException if the config has no applicationSettings element.
                // InnerXml has to hold exactly one Selviren.My.MySettings root for the
                // serializer.
                var applicationSettings = xml.SelectSingleNode("//applicationSettings").InnerXml;

                var serializer = new XmlSerializer(typeof(SelvirenMyMySettings));

                // The setting elements directly under the root become the list entries, and each
                // one's value child supplies Value.
                asistanSettingList = ((SelvirenMyMySettings)serializer.Deserialize(new StringReader(applicationSettings))).Setting;
            }

            var uygulamaConfig = new UygulamaConfig();

            foreach (var setting in asistanSettingList)
            {
                // Names match case-sensitively, unknown names are skipped, and a repeated name
                // keeps its last value. bool.Parse accepts only true or false in any casing, and
                // int.Parse throws on text such as an empty value, so one bad entry aborts the
                // whole read. For example, "False" sets ShowOnlyMissedCallRepor to false, and
                // "300" sets MaxWaitLoop to 300.
                switch (setting.Name)
                {
                    case "RecordingsDirectory":
                        uygulamaConfig.RecordingsDirectory = setting.Value; break;

                    case "ShowOnlyMissedCallRepor":
                        uygulamaConfig.ShowOnlyMissedCallRepor = bool.Parse(setting.Value); break;
                 
                    case "MaxWaitLoop":
                        uygulamaConfig.MaxWaitLoop = int.Parse(setting.Value); break;
                  
                    case "CheckQueueOnDialer":
                        uygulamaConfig.CheckQueueOnDialer = bool.Parse(setting.Value); break;
                  
                    case "SqlServerPort":
                        uygulamaConfig.SqlServerPort = int.Parse(setting.Value); break;
                  
                    case "AutoExcelBackup":
                        uygulamaConfig.AutoExcelBackup = bool.Parse(setting.Value); break;
                  
                    case "ServerIp":
                        uygulamaConfig.ServerIp = setting.Value; break;
                  
                    default: break;
                }//switch.
            }//foreach.

            // Saving here is what makes the next call read the JSON file instead of the XML.
            OrtakUygulamaAyarlarıYaz(uygulamaConfig);
            return uygulamaConfig;
        }

       
    }
}
