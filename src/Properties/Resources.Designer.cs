namespace ConnectionDesign.Properties
{
    /// <summary>
    /// The program's images (blank placeholders for the missing art).
    /// </summary>
    internal class Resources
    {
        private static System.Resources.ResourceManager resourceMan;
        private static System.Globalization.CultureInfo resourceCulture;

        internal static System.Resources.ResourceManager ResourceManager
        {
            get
            {
                if (resourceMan == null)
                    resourceMan = new System.Resources.ResourceManager("ConnectionDesign.Properties.Resources", typeof(Resources).Assembly);
                return resourceMan;
            }
        }

        internal static System.Drawing.Bitmap Save1
        {
            get { return (System.Drawing.Bitmap)ResourceManager.GetObject("Save1", resourceCulture); }
        }

        internal static System.Drawing.Bitmap Open
        {
            get { return (System.Drawing.Bitmap)ResourceManager.GetObject("Open", resourceCulture); }
        }

        internal static System.Drawing.Bitmap Save
        {
            get { return (System.Drawing.Bitmap)ResourceManager.GetObject("Save", resourceCulture); }
        }

        internal static System.Drawing.Bitmap Untitled3
        {
            get { return (System.Drawing.Bitmap)ResourceManager.GetObject("Untitled3", resourceCulture); }
        }

        internal static System.Drawing.Bitmap Word_Icon
        {
            get { return (System.Drawing.Bitmap)ResourceManager.GetObject("Word_Icon", resourceCulture); }
        }

        internal static System.Drawing.Bitmap Cad_Ico
        {
            get { return (System.Drawing.Bitmap)ResourceManager.GetObject("Cad_Ico", resourceCulture); }
        }

        internal static System.Drawing.Bitmap Untitled2
        {
            get { return (System.Drawing.Bitmap)ResourceManager.GetObject("Untitled2", resourceCulture); }
        }

        internal static System.Drawing.Bitmap Untitled11
        {
            get { return (System.Drawing.Bitmap)ResourceManager.GetObject("Untitled11", resourceCulture); }
        }
    }
}
