namespace FileSplitterUI.Properties
{
	using System.Drawing;
	using System.Resources;

	/// <summary>Strongly-typed access to the images in Resources.resx.</summary>
	internal static class Resources
	{
		private static ResourceManager resourceMan;

		internal static ResourceManager ResourceManager
		{
			get
			{
				if (resourceMan == null)
				{
					resourceMan = new ResourceManager("FileSplitterUI.Properties.Resources", typeof(Resources).Assembly);
				}
				return resourceMan;
			}
		}

		internal static Bitmap split { get { return (Bitmap)ResourceManager.GetObject("split"); } }

		internal static Bitmap save_as { get { return (Bitmap)ResourceManager.GetObject("save_as"); } }

		internal static Bitmap browse { get { return (Bitmap)ResourceManager.GetObject("browse"); } }

		internal static Bitmap merge { get { return (Bitmap)ResourceManager.GetObject("merge"); } }

		internal static Bitmap win_xp_compatible { get { return (Bitmap)ResourceManager.GetObject("win_xp_compatible"); } }

		internal static Bitmap win_7_compatible { get { return (Bitmap)ResourceManager.GetObject("win_7_compatible"); } }

		internal static Bitmap win_vista_compatible { get { return (Bitmap)ResourceManager.GetObject("win_vista_compatible"); } }
	}
}
