using System.Xml;

namespace XmlHelper
{
    /// <summary>
    /// Reads the appSettings of an XML settings file:
    /// &lt;configuration&gt;&lt;appSettings&gt;&lt;add key="..." value="..."/&gt;.
    /// </summary>
    class ConfigFileHelper
    {
        private XmlDocument doc = new XmlDocument();

        public ConfigFileHelper(string xmlFile)
        {
            doc.Load(xmlFile);
        }

        /// <summary>
        /// The value stored under key, or null when the key is absent.
        /// </summary>
        public string GetAppSetting(string key)
        {
            foreach (XmlElement add in doc.SelectNodes("/configuration/appSettings/add"))
            {
                if (add.GetAttribute("key") == key)
                { return add.GetAttribute("value"); }
            }
            return null;
        }
    }
}
