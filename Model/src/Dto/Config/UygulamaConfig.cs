/*
 * Application settings that AyarServis builds from a legacy XML config or from defaults and stores
 * as indented JSON, using these property names unchanged as JSON keys.
 */
namespace Model.Dto.Config
{
    public class UygulamaConfig
    {
        public string RecordingsDirectory { get; set; }
        public bool ShowOnlyMissedCallRepor { get; set; }
        public int MaxWaitLoop { get; set; }
        public bool CheckQueueOnDialer { get; set; }
        public int SqlServerPort { get; set; }
        public bool AutoExcelBackup { get; set; }
        public string ServerIp { get; set; }
    }
}
