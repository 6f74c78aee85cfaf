namespace teszt_C.Properties
{
    /// <summary>
    /// The pictures of Form1's XML and XSD buttons, embedded from Properties/Resources (blank
    /// placeholders for now).
    /// </summary>
    internal static class Resources
    {
        private static System.Drawing.Bitmap Picture(string name)
        {
            using (var stream = typeof(Resources).Assembly.GetManifestResourceStream("teszt_C." + name + ".png"))
                return new System.Drawing.Bitmap(stream);
        }

        internal static System.Drawing.Bitmap xml_4 => Picture("xml_4");

        internal static System.Drawing.Bitmap xsd => Picture("xsd");
    }
}
