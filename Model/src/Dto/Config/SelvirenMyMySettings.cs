/*
 * XML shapes that AyarServis reads with XmlSerializer: a root element holding repeated setting
 * elements, each named by its name attribute.
 */
using System.Collections.Generic;
using System.Xml.Serialization;

namespace Model.Dto.Config
{
    [XmlRoot(ElementName = "setting")]
    public class Setting
    {
        [XmlElement(ElementName = "value")]
        public string Value { get; set; }
        [XmlAttribute(AttributeName = "name")]
        public string Name { get; set; }
        [XmlAttribute(AttributeName = "serializeAs")]
        public string SerializeAs { get; set; }
        /// <summary>
        /// Receives any text placed directly inside the setting element, apart from the value child
        /// that fills Value.
        /// </summary>
        [XmlText]
        public string Text { get; set; }
    }

    [XmlRoot(ElementName = "Selviren.My.MySettings")]
    public class SelvirenMyMySettings
    {
        [XmlElement(ElementName = "setting")]
        public List<Setting> Setting { get; set; }
    }
}
