namespace CauHinhJX.Properties
{
    internal class Resources
    {
        private static global::System.Resources.ResourceManager resourceMan;

        internal static global::System.Resources.ResourceManager ResourceManager
        {
            get
            {
                if (resourceMan == null)
                    resourceMan = new global::System.Resources.ResourceManager("CauHinhJX.Properties.Resources", typeof(Resources).Assembly);
                return resourceMan;
            }
        }

        internal static System.Drawing.Bitmap connect_to_database_icon
        {
            get { return (System.Drawing.Bitmap)ResourceManager.GetObject("connect_to_database_icon"); }
        }
    }
}
