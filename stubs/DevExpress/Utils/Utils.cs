// Stand-in for DevExpress Utils, LookAndFeel and Skins: appearance and look-and-feel settings are plain
// properties that store their value and do nothing; skin registration is a no-op.
using System.ComponentModel;
using System.Collections.Generic;
using System.Drawing;

namespace DevExpress.Utils
{
    public enum DefaultBoolean { True, False, Default }
    /// <summary>
    /// DevExpress also defines Near and Far in HorzAlignment, Top and Bottom in VertAlignment,
    /// NoWrap in WordWrap and more Locations; code that names those members will not compile
    /// against this stub.
    /// </summary>
    public enum HorzAlignment { Default, Center }
    public enum VertAlignment { Default, Center }
    public enum WordWrap { Default, Wrap }
    public enum Locations { Default, Top }

    public partial class AppearanceOptions
    {
        public bool UseFont { get; set; }
        public bool UseForeColor { get; set; }
        public bool UseBackColor { get; set; }
        public bool UseTextOptions { get; set; }
    }

    public partial class TextOptions
    {
        public HorzAlignment HAlignment { get; set; }
        public VertAlignment VAlignment { get; set; }
        public WordWrap WordWrap { get; set; }
    }

    public partial class AppearanceObject
    {
        public Font Font { get; set; }
        public Color ForeColor { get; set; }
        public Color BackColor { get; set; }
        public AppearanceOptions Options { get; } = new AppearanceOptions();
        public TextOptions TextOptions { get; } = new TextOptions();
    }

    public partial class PointFloat
    {
        /// <summary>
        /// DevExpress declares PointFloat as a struct, while this stub is a class, so assigning one
        /// copies a reference and both variables see later changes.
        /// </summary>
        public PointFloat(float x, float y) { X = x; Y = y; }
        public float X { get; set; }
        public float Y { get; set; }
    }

    public partial class SuperToolTip
    {
        public DefaultBoolean AllowHtmlText { get; set; }
        public List<BaseToolTipItem> Items { get; } = new List<BaseToolTipItem>();
    }
    public partial class BaseToolTipItem { public string Text { get; set; } }
    public partial class ToolTipItem : BaseToolTipItem { public int LeftIndent { get; set; } }
    public partial class ToolTipTitleItem : BaseToolTipItem { }
}

namespace DevExpress.Utils.Drawing
{
    public enum ImageLayoutMode { Default, Stretch, ZoomInside, TopLeft }
}

namespace DevExpress.LookAndFeel
{
    public partial class UserLookAndFeel
    {
        public string SkinName { get; set; } = "";
        public void SetSkinStyle(string skinName) { SkinName = skinName; }
    }

    public partial class DefaultLookAndFeel : Component
    {
        public DefaultLookAndFeel(IContainer container) { container?.Add(this); }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
    }

    public static partial class LookAndFeelHelper
    {
        public static void ForceDefaultLookAndFeelChanged() { }
    }
}

namespace DevExpress.Skins
{
    public partial class SkinManager
    {
        public static void EnableFormSkins() { }
        public static void EnableMdiFormSkins() { }
    }
}

namespace DevExpress.UserSkins
{
    public partial class BonusSkins
    {
        public static void Register() { }
    }
}

// Namespaces the files name in using directives only.
namespace DevExpress.XtraEditors.DXErrorProvider { public enum ErrorType { None, Default } }
namespace DevExpress.XtraEditors.ViewInfo { public enum EditorButtonState { Normal } }
namespace DevExpress.XtraGrid.Views.Grid.ViewInfo { public enum GridHitTest { None } }
namespace DevExpress.XtraGrid.Filter { public enum FilterPopupMode { Default } }
