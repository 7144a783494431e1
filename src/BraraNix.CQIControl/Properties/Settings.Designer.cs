namespace BraraNix.CQIControl.Properties
{
    internal sealed partial class Settings : global::System.Configuration.ApplicationSettingsBase
    {
        private static Settings defaultInstance = ((Settings)(global::System.Configuration.ApplicationSettingsBase.Synchronized(new Settings())));

        public static Settings Default
        {
            get { return defaultInstance; }
        }

        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("<?xml version=\"1.0\" encoding=\"utf-16\"?>\r\n<ArrayOfString xmlns:xsi=\"http://www.w3.org/2001/XMLSchema-instance\" xmlns:xsd=\"http://www.w3.org/2001/XMLSchema\">\r\n  <string>Circuit 1</string>\r\n  <string>Circuit 2</string>\r\n  <string>Circuit 3</string>\r\n  <string>Circuit 4</string>\r\n  <string>Circuit 5</string>\r\n  <string>Circuit 6</string>\r\n  <string>Circuit 7</string>\r\n  <string>Circuit 8</string>\r\n  <string>Circuit 9</string>\r\n  <string>Circuit 10</string>\r\n  <string>Circuit 11</string>\r\n  <string>Circuit 12</string>\r\n</ArrayOfString>")]
        public global::System.Collections.Specialized.StringCollection CirNames
        {
            get { return ((global::System.Collections.Specialized.StringCollection)(this["CirNames"])); }
            set { this["CirNames"] = value; }
        }

        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("127.0.0.1:8080")]
        public string webServer
        {
            get { return ((string)(this["webServer"])); }
            set { this["webServer"] = value; }
        }

        [global::System.Configuration.UserScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("192.0.2.10")]
        public string controllerIP
        {
            get { return ((string)(this["controllerIP"])); }
            set { this["controllerIP"] = value; }
        }
    }
}
