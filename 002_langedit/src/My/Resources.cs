// Blank placeholder images: the art of the buttons (apply, save, exit1, del) is missing,
// so each property gives an empty transparent bitmap made in code.
using System.Drawing;
namespace langedit.My.Resources
{
	internal static class Resources
	{
		internal static Bitmap apply { get { return new Bitmap(24, 24); } }
		internal static Bitmap save { get { return new Bitmap(24, 24); } }
		internal static Bitmap exit1 { get { return new Bitmap(24, 24); } }
		internal static Bitmap del { get { return new Bitmap(24, 24); } }
	}
}
