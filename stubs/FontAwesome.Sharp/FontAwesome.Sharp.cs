// Stand-in for the FontAwesome.Sharp package, which NuGet does not serve here. It holds only the
// members WelbeTo uses: IconButton and IconPictureBox are a plain Button and PictureBox that keep the
// icon settings the designer and the code give them; no icon font is drawn.
using System.Drawing;
using System.Windows.Forms;

namespace FontAwesome.Sharp
{
    /// <summary>The icons WelbeTo names; the designer also casts other numbers to this type.</summary>
    public enum IconChar
    {
        None, ArrowCircleLeft, ArrowCircleRight, Calculator, Check, CheckSquare, ClipboardCheck,
        CloudDownloadAlt, CloudUploadAlt, Edit, Etsy, Eye, FileExcel, FilePdf, Home, Key, LifeRing,
        MinusCircle, PaperPlane, Plus, PlusCircle, Print, Receipt, Recycle, Running, Save, Search,
        SignInAlt, SignOutAlt, SortDown, SortUp, Square, Stamp, SyncAlt, TachometerAlt, TimesCircle,
        TrashAlt
    }

    public enum IconFont { Auto, Solid, Regular, Brands }

    public class IconButton : Button
    {
        public IconChar IconChar { get; set; }
        public Color IconColor { get; set; } = Color.Black;
        public IconFont IconFont { get; set; }
        public int IconSize { get; set; } = 48;
    }

    public class IconPictureBox : PictureBox
    {
        public IconChar IconChar { get; set; }
        public Color IconColor { get; set; } = Color.Black;
        public IconFont IconFont { get; set; }
        public int IconSize { get; set; } = 32;
    }
}
