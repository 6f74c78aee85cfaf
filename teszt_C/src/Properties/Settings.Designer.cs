namespace teszt_C.Properties
{
    [System.Runtime.CompilerServices.CompilerGenerated]
    internal sealed partial class Settings : System.Configuration.ApplicationSettingsBase
    {
        private static Settings defaultInstance = (Settings)Synchronized(new Settings());

        public static Settings Default => defaultInstance;

        /// <summary>
        /// The settings that Form1 loads and the settings dialog edits.
        /// </summary>
        [System.Configuration.UserScopedSetting]
        public eVAT.AppSettings OnlineSzamlaSettings
        {
            get => (eVAT.AppSettings)this["OnlineSzamlaSettings"];
            set => this["OnlineSzamlaSettings"] = value;
        }
    }
}
