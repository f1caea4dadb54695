namespace cSharpDragon.Properties
{
    /// <summary>
    /// Strongly typed access to Resources.resx: the four piece images ctlBoard.Designer.cs reads.
    /// </summary>
    internal class Resources
    {
        static System.Resources.ResourceManager resourceMan;

        internal static System.Resources.ResourceManager ResourceManager
        {
            get
            {
                if (resourceMan == null)
                    resourceMan = new System.Resources.ResourceManager("cSharpDragon.Properties.Resources", typeof(Resources).Assembly);
                return resourceMan;
            }
        }

        static System.Drawing.Bitmap image(string name)
        {
            return (System.Drawing.Bitmap)ResourceManager.GetObject(name);
        }

        internal static System.Drawing.Bitmap white_93x93_in_110x110__sh8 { get { return image("white_93x93_in_110x110__sh8"); } }
        internal static System.Drawing.Bitmap white_93x93_in_110x110__sh16 { get { return image("white_93x93_in_110x110__sh16"); } }
        internal static System.Drawing.Bitmap black_93x93_in_110x110__sh8 { get { return image("black_93x93_in_110x110__sh8"); } }
        internal static System.Drawing.Bitmap black_93x93_in_110x110__sh16 { get { return image("black_93x93_in_110x110__sh16"); } }
    }
}
