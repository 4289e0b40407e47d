namespace ValroNex.Properties
{
    /// <summary>
    /// The application settings that the data contexts' parameterless constructors read: the
    /// POSAPI database and the program's own database (mass2018). Both can be set in the
    /// program's .config file.
    /// </summary>
    internal sealed partial class Settings : global::System.Configuration.ApplicationSettingsBase
    {
        private static Settings defaultInstance = ((Settings)(global::System.Configuration.ApplicationSettingsBase.Synchronized(new Settings())));

        public static Settings Default
        {
            get { return defaultInstance; }
        }

        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.ConnectionString)]
        [global::System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1;Initial Catalog=POSAPI;Integrated Security=False;User ID=sa;Password=sa")]
        public string POSAPIConnectionString
        {
            get { return ((string)(this["POSAPIConnectionString"])); }
        }

        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.ConnectionString)]
        [global::System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1;Initial Catalog=mass2018;Integrated Security=False;User ID=sa;Password=sa")]
        public string mass2018ConnectionString
        {
            get { return ((string)(this["mass2018ConnectionString"])); }
        }
    }
}
