using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Win.Misc;
using Infragistics.Win.UltraWinEditors;
using Infragistics.Shared;
using Infragistics.Win.Serialization;
using System.Runtime.Serialization;
using System.IO;
using System.IO.IsolatedStorage;
using System.Runtime.Serialization.Formatters;
using System.Runtime.Serialization.Formatters.Soap;
using System.Security;
using Infragistics.Win.SupportDialogs.ConditionalFormatting.Resource;

namespace Infragistics.Win.SupportDialogs.ConditionalFormatting
{
    /// <summary>
    /// Holds the 24 preset styles (indexes 0 to 23) and the recent styles (indexes 24 up) in one
    /// AppearancesManager. Recent styles are saved to and loaded from isolated storage, one file
    /// per RecentStyle value.
    /// </summary>
    internal class StyleAppearancesManager : DisposableObject
    {
        private const string IsolatedStorageFileNamePrefix = "Infragistics_ConditionalFormatting_";
        /// <summary>
        /// The six palette arrays are read by the same index, so each must hold one entry per
        /// DefaultStyle value, 24 here. A shorter array throws IndexOutOfRangeException in
        /// PopulateDefaultStyles.
        /// </summary>
        private readonly int[] BackColorPaletteR = new int[] { 253,243,250,254,248,255,211,72,121,247,158,255,255,248,245,249,249,245,253,164,33,168,73,68 };
        private readonly int[] BackColorPaletteG = new int[] { 242,247,248,249,245,249,64,137,59,144,115,106,249,251,252,249,249,252,189,186,110,168,73,172 };
        private readonly int[] BackColorPaletteB = new int[] { 243,242,252,243,250,250,75,45,172,54,193,111,236,238,254,249,249,254,72,41,153,168,73,214 };
        private readonly int[] ForeColorPaletteR = new int[] { 211, 72, 121, 247, 158, 255, 253, 243, 250, 254, 248, 255, 253, 164, 33, 168, 73, 68, 255, 248, 245, 249, 249, 245 };
        private readonly int[] ForeColorPaletteG = new int[] { 64, 137, 59, 144, 115, 106, 223, 247, 248, 249, 245, 249, 189, 186, 110, 168, 73, 172, 249, 251, 252, 249, 249, 252 };
        private readonly int[] ForeColorPaletteB = new int[] { 75, 45, 172, 54, 193, 111, 243, 242, 252, 243, 250, 250, 72, 41, 153, 168, 73, 214, 236, 238, 254, 249, 249, 254 };

        internal readonly int NUMBEROFDEFAULTSTYLES;
        internal readonly int NUMBEROFRECENTSTYLES;

        private AppearancesManager appearancesManager;
        private StyleSelectorDropDown dropDownControl;
        /// <summary>
        /// The domain scope is dropped in the constructor when the AppDomain has no evidence.
        /// </summary>
        private IsolatedStorageScope scope = IsolatedStorageScope.User | IsolatedStorageScope.Domain | IsolatedStorageScope.Assembly;

        /// <summary>
        /// Static, so the rotation of default styles goes on across all instances in the process.
        /// </summary>
        private static DefaultStyle LastAssignedDefaultStyle = DefaultStyle.Style24;

        private IFormatter formatter;
        private UltraPopupControlContainer popup;
        
        // v7.1 - instance vars to retain the default font info
        private string defaultFontName;
        private float? defaultFontSize = null;

        // v7.2 - in code demo, we access the images on the current resource file,
        // so we want to make sure we free up the memory associated with those images
        // which will helps increase perf as many of the images are heavy color icons
        //
        private Dictionary<ColorizedImage, Color> colorizedImageColorDictionary;
        private Dictionary<ColorizedImage, System.Drawing.Image> colorizedImageDictionary;
        #region Constructor

        internal StyleAppearancesManager()
        {
            // Both counts come from the enums, so these counts follow the enum definitions. The
            // literal array in AppearancesManager and the palettes must be kept in step by hand.
            this.NUMBEROFDEFAULTSTYLES = System.Enum.GetValues(typeof(DefaultStyle)).Length;
            this.NUMBEROFRECENTSTYLES = System.Enum.GetValues(typeof(RecentStyle)).Length;
            
            if (AppDomain.CurrentDomain.Evidence.Count == 0)
            {
                
                // If there is no evidence, then partially trusted scenarios
                // 
                this.scope = IsolatedStorageScope.User | IsolatedStorageScope.Assembly;

            }
        }

        #endregion
        protected override void OnDispose()
        {
            // Saving runs first, while the appearances manager still exists. It is disposed
            // further down, and the save returns at once if it is null.
            SaveRecentStylesToIsolatedStorage();
            if (null != this.popup)
            {
                if (this.popup.IsDisplayed)
                    this.popup.Close();

                // The popup's control is detached before disposal. The dropdown is disposed on its
                // own right after.
                this.popup.PopupControl = null;
                this.popup.Dispose();
                this.popup = null;
            }
            if (this.dropDownControl != null)
            {
                this.dropDownControl.SelectedStyleChanged -= new StyleSelectorDropDown.SelectedStyleChangedEventHandler(this.OnSelectedStyleChanged);
                this.dropDownControl.Dispose();
                this.dropDownControl = null;
            }
            if (null != this.appearancesManager)
            {
                this.appearancesManager.Dispose();
                this.appearancesManager = null;
            }
            // v7.2 -clear our image dictionaries
            //
            if (null != this.colorizedImageColorDictionary)
            {
                this.colorizedImageColorDictionary.Clear();
                this.colorizedImageColorDictionary = null;
            }

            if (null != this.colorizedImageDictionary)
            {
                // Only the cached images are disposed here. Clones handed out by GetColorizedImage
                // belong to their callers.
                foreach (System.Drawing.Image img in this.colorizedImageDictionary.Values)
                    img.Dispose();

                this.colorizedImageDictionary.Clear();
                this.colorizedImageDictionary = null;
            }
        }
        private AppearancesManager AppearancesManager
        {
            get
            {
                if (this.appearancesManager == null)
                {
                    // The order here fixes the indexes: defaults first, then recent styles,
                    // matching ConvertEnumToIndex.
                    System.Enum[] enumValues = {
                                                DefaultStyle.Style01,
                                                DefaultStyle.Style02,
                                                DefaultStyle.Style03,
                                                DefaultStyle.Style04,
                                                DefaultStyle.Style05,
                                                DefaultStyle.Style06,
                                                DefaultStyle.Style07,
                                                DefaultStyle.Style08,
                                                DefaultStyle.Style09,
                                                DefaultStyle.Style10,
                                                DefaultStyle.Style11,
                                                DefaultStyle.Style12,
                                                DefaultStyle.Style13,
                                                DefaultStyle.Style14,
                                                DefaultStyle.Style15,
                                                DefaultStyle.Style16,
                                                DefaultStyle.Style17,
                                                DefaultStyle.Style18,
                                                DefaultStyle.Style19,
                                                DefaultStyle.Style20,
                                                DefaultStyle.Style21,
                                                DefaultStyle.Style22,
                                                DefaultStyle.Style23,
                                                DefaultStyle.Style24,
                                                RecentStyle.RecentStyle1,
                                                RecentStyle.RecentStyle2,
                                                RecentStyle.RecentStyle3,
                                                RecentStyle.RecentStyle4,
                                                RecentStyle.RecentStyle5,
                                                RecentStyle.RecentStyle6
                                               };
                    this.appearancesManager = new AppearancesManager(enumValues);
                    // Defaults are filled in before recent styles. Both run through this getter
                    // after the field is set, so the nested AppearancesManager calls do not
                    // recurse.
                    this.PopulateDefaultStyles();
                    this.PopulateRecentStyles();
                }
                return this.appearancesManager;
            }
        }

        private StyleSelectorDropDown DropDownControl
        {
            get
            {
                if (this.dropDownControl == null)
                {
                    this.dropDownControl = new StyleSelectorDropDown(this);
                    this.dropDownControl.SelectedStyleChanged += new StyleSelectorDropDown.SelectedStyleChangedEventHandler(OnSelectedStyleChanged);
                }
                return this.dropDownControl;
            }
        }

        private void OnSelectedStyleChanged(object sender, EventArgs e)
        {
            StyleSelectorDropDown dropDown = (StyleSelectorDropDown)sender;
            // A null selection resets the owner's style. A DefaultStyle value resolves to its
            // stored appearance. Other types are left unchanged.
            if (dropDown.SelectedStyle == null)
                dropDown.Owner.ResetSelectedStyle();
            else if (dropDown.SelectedStyle is DefaultStyle)
                dropDown.Owner.SelectedStyle = this.GetDefaultAppearance((DefaultStyle)dropDown.SelectedStyle);
            else if (dropDown.SelectedStyle is AppearanceBase)
                dropDown.Owner.SelectedStyle = dropDown.SelectedStyle as AppearanceBase;
        }

        private IFormatter Formatter
        {
            get
            {
                if (this.formatter == null)
                {
                    this.formatter = new SoapFormatter();
                    ((SoapFormatter)this.formatter).AssemblyFormat = FormatterAssemblyStyle.Simple;
                    this.formatter.Binder = new Infragistics.Win.Serialization.Binder();
                }
                return this.formatter;
            }
        }

        private UltraPopupControlContainer Popup
        {
            get
            {
                if (this.popup == null)
                {
                    this.popup = new UltraPopupControlContainer();
                    this.popup.PopupControl = this.DropDownControl;
                    this.popup.Opened += new EventHandler(popup_Opened);
                }

                return this.popup;
            }
        }

        internal string DefaultFontName
        {
            get { return defaultFontName; }
        }

        internal float? DefaultFontSize
        {
            get { return defaultFontSize; }
        }

        private int ConvertEnumToIndex(System.Enum val)
        {
            // DefaultStyle values map to their own number. RecentStyle values are shifted past the
            // defaults, so RecentStyle1 (value 0) maps to index 24.
            if (val is DefaultStyle)
                return Convert.ToInt32(val);
            else if (val is RecentStyle)
                return NUMBEROFDEFAULTSTYLES + Convert.ToInt32(val);
            else
                return Convert.ToInt32(val);
        }
        
        // v7.2 - in code demo, we access the images on the current resource file,
        // so we want to make sure we free up the memory associated with those images
        // which will helps increase perf as many of the images are heavy color icons
        //
        private System.Drawing.Image GetColorizedImage(ColorizedImage colorizedImageType, Color foreColor)
        {
            // lazy instantiation of the dictionaries
            //
            if (null == this.colorizedImageColorDictionary)
                this.colorizedImageColorDictionary = new Dictionary<ColorizedImage, Color>();

            if (null == this.colorizedImageDictionary)
                this.colorizedImageDictionary = new Dictionary<ColorizedImage, System.Drawing.Image>();

            Color color;

            // if we already have the key for an image, test to make sure the image color
            // requested is the same as the cached image color, and if so return the image.
            // Otherwise, clear the cached image and color
            //
            if (colorizedImageColorDictionary.TryGetValue(colorizedImageType, out color))
            {
                // Only one image per image type is cached. A request in a different colour
                // disposes the cached image and replaces it. A match returns a clone so callers
                // can dispose their copy.
                if (foreColor.Equals(color))
                    return colorizedImageDictionary[colorizedImageType].Clone() as System.Drawing.Image;
                else
                {
                    this.colorizedImageColorDictionary[colorizedImageType] = Color.Empty;
                    this.colorizedImageDictionary[colorizedImageType].Dispose();
                    this.colorizedImageDictionary.Remove(colorizedImageType);
                }
            }

            System.Drawing.Image img = Utilities.GetColorizedImage(colorizedImageType, foreColor);

            // if null don't cache
            //
            if (null != img)
            {
                this.colorizedImageColorDictionary[colorizedImageType] = foreColor;
                this.colorizedImageDictionary[colorizedImageType] = img;
            }

            return null == img ? null : img.Clone() as System.Drawing.Image;
        }

        /// <summary>
        /// Compares only colours and the font's name, size, italic, bold and strikeout. Other
        /// appearance settings are ignored.
        /// </summary>
        private static bool IsSameStyle(AppearanceBase appearance1, AppearanceBase appearance2)
        {
            return appearance1.BackColor == appearance2.BackColor
                && appearance1.ForeColor == appearance2.ForeColor
                && appearance1.FontData.Name == appearance2.FontData.Name
                && appearance1.FontData.SizeInPoints == appearance2.FontData.SizeInPoints
                && appearance1.FontData.Italic == appearance2.FontData.Italic
                && appearance1.FontData.Bold == appearance2.FontData.Bold
                && appearance1.FontData.Strikeout == appearance2.FontData.Strikeout
                ;
        }

        private void PopulateDefaultStyles()
        {
            foreach (DefaultStyle val in System.Enum.GetValues(typeof(DefaultStyle)))
            {
                int index = this.ConvertEnumToIndex(val);
                AppearanceBase appearance = new Infragistics.Win.Appearance();
                appearance.BackColor = GetDefaultBackColor(index);
                appearance.ForeColor = GetDefaultForeColor(index);
                this.AppearancesManager.SetAppearance(index, appearance);
            }
        }

        private void PopulateRecentStyles()
        {
            try
            {
                using (IsolatedStorageFile isoStore = IsolatedStorageFile.GetStore(this.scope, null, null))

                foreach (RecentStyle val in System.Enum.GetValues(typeof(RecentStyle)))
                {
                    string filename = string.Format("{0}{1}", IsolatedStorageFileNamePrefix, val.ToString());
                    // Missing files are skipped, so those recent slots keep no appearance.
                    if (isoStore.GetFileNames(filename).Length > 0)
                    {
                        // Read the file from the isolated storage and apperrea
                        using (IsolatedStorageFileStream isoStream = new IsolatedStorageFileStream(filename, FileMode.Open, FileAccess.Read, isoStore))
                        {
                            // A file that does not hold an Appearance yields null, and null is
                            // then stored for that slot.
                            Appearance appear = this.Formatter.Deserialize(isoStream) as Appearance;
                            this.AppearancesManager.SetAppearance(this.ConvertEnumToIndex(val), appear);
                        }
                    }
                }
            }
            catch (IsolatedStorageException )
            { 
                // If can't open the isolated storage then just ignore. Don't cause
                // an exception because we are never reading from isolated stroage
                // or writing to isolated storage other than in a constructor.
            }
            catch (SecurityException)
            {
                // In mediun trust scenario you will not have permissions to call
                // GetFileNames method
            }
        }

        private void SaveRecentStylesToIsolatedStorage()
        {
            if (this.appearancesManager == null)
                return;

            try
            {
                using (IsolatedStorageFile isoStore = IsolatedStorageFile.GetStore(this.scope, null, null))

                foreach (RecentStyle val in System.Enum.GetValues(typeof(RecentStyle)))
                {
                    string filename = string.Format("{0}{1}", IsolatedStorageFileNamePrefix, val.ToString());
                    AppearanceBase appearance = this.GetRecentAppearance(val);

                    // Only slots with some render property set are written. Existing files for
                    // empty slots are left as they are.
                    if (appearance != null && appearance.HavePropertiesBeenSet(AppearancePropFlags.AllRender))
                    {
                        using (IsolatedStorageFileStream isoStream = new IsolatedStorageFileStream(filename, FileMode.Create, FileAccess.Write, isoStore))
                        {
                            this.Formatter.Serialize(isoStream, appearance);
                        }
                    }
                }
            }
            catch (IsolatedStorageException)
            {
                // In mediun trust scenario you will not have permissions to clear or save
                // styles so just ignore sicne we wont know if the error occured when
                // in fact it did. Dont' cause an exception because the customer may
                // have their own error handling for call backs when styles are
                // removed.
            }
            catch (SecurityException)
            {
                // In mediun trust scenario you will not have permissions to call
                // GetFileNames method just ignore this exception as well.
            }
        }

        /// <summary>
        /// Pushes the appearance into the first recent slot and shifts the others down one slot. A
        /// shift stops at the slot where a matching style already was, so duplicates do not pile
        /// up. Otherwise the last style drops off.
        /// </summary>
        internal void AddRecentAppearance(AppearanceBase appearance)
        {
            RecentStyle recentStyle;
            bool IsRecent = this.IsRecentStyle(appearance, out recentStyle);

            AppearanceBase current = appearance;
            foreach (RecentStyle val in System.Enum.GetValues(typeof(RecentStyle)))
            {
                int pos = ConvertEnumToIndex(val);

                // Only slots that already hold an appearance take part in the shift.
                if (this.AppearancesManager.HasAppearance(pos))
                {

                    AppearanceBase previous = appearancesManager.GetAppearance(pos);
                    appearancesManager.SetAppearance(pos, current);
                    current = previous;
                }

                if (IsRecent && val == recentStyle)
                    break;

            }
        }

        internal void ClearAllRecentStyles()
        {
            try
            {
                using (IsolatedStorageFile isoStore = IsolatedStorageFile.GetStore(this.scope, null, null))

                foreach (RecentStyle val in System.Enum.GetValues(typeof(RecentStyle)))
                {
                    string filename = string.Format("{0}{1}", IsolatedStorageFileNamePrefix, val.ToString());

                    string[] fileNames = isoStore.GetFileNames(filename);
                    if (fileNames.Length > 0)
                    {
                        // File and in-memory slot are cleared for each style in turn. A storage
                        // exception stops the loop, so later slots keep their values.
                        isoStore.DeleteFile(fileNames[0]);
                    }

                    int i = ConvertEnumToIndex(val);
                    if (this.AppearancesManager.HasAppearance(i))
                    {
                        this.AppearancesManager.ResetAppearance(i);
                    }
                }

            }
            catch (IsolatedStorageException)
            {
                // In mediun trust scenario you will not have permissions to clear or save
                // styles so just ignore sicne we wont know if the error occured when
                // in fact it did. Dont' cause an exception becuase the customer may
                // have their own error handling for call backs when styles are
                // removed.
            }
            catch (SecurityException)
            {
                // In mediun trust scenario you will not have permissions to call
                // GetFileNames method just ignore this exception as well.
            }
        }

        internal AppearanceBase GetAppearance(int index)
        {
            return this.AppearancesManager.GetAppearance(index);
        }

        internal AppearanceBase GetDefaultAppearance(DefaultStyle defaultStyle)
        {
            return this.GetAppearance(ConvertEnumToIndex(defaultStyle));
        }

        internal System.Drawing.Image GetImage(ColorizedImage colorizedImageType, System.Windows.Forms.Control control)
        {
            // use the control object's foreback color is to draw the image in the right color
            // since the pre-filled appearances will be changing, use the default colors instead
            // if nothing has been specifically set
            // 

            // v7.2 - in code demo, we access the images on the current resource file,
            // so we don't want to make any changes to the images themselves because
            // the changes would be for all controls, so we'll use the new method
            // that colors in the image w/o any changed to the original image
            // which will helps increase perf as many of the images are heavy color icons
            //
            AppearanceData appData = new AppearanceData();
            // Only ForeColor is resolved from the control, so the icon takes the button's or check
            // editor's text colour.
            AppearancePropFlags foreColorFlag = AppearancePropFlags.ForeColor;

            UltraButton button = control as UltraButton;
            if (null != button)
                button.ResolveAppearance(ref appData, ref foreColorFlag);

            UltraCheckEditor chkEditor = control as UltraCheckEditor;

            if (null != chkEditor)
                chkEditor.ResolveAppearance(ref appData, ref foreColorFlag);

            Color imgColor = appData.ForeColor;

            // Other control types, or no resolved colour, fall back to the Windows Forms default
            // fore colour.
            if (imgColor.IsEmpty)
                imgColor = Control.DefaultForeColor;

            return this.GetColorizedImage(colorizedImageType, imgColor);
        }

        internal AppearanceBase GetNextDefaultStyle()
        {
            // Advances through the 24 presets and wraps from Style24 back to Style01. The first
            // call returns Style01 because the start value is Style24.
            LastAssignedDefaultStyle = LastAssignedDefaultStyle + 1;

            if (LastAssignedDefaultStyle > DefaultStyle.Style24)
                LastAssignedDefaultStyle = DefaultStyle.Style01;

            return this.GetDefaultAppearance(LastAssignedDefaultStyle);
        }

        internal AppearanceBase GetRecentAppearance(RecentStyle style)
        {
            int index = ConvertEnumToIndex(style);
            return this.AppearancesManager.GetAppearance(index);
        }

        internal IList<AppearanceBase> GetRecentAppearances()
        {
            List<AppearanceBase> recentAppearances = new List<AppearanceBase>(this.NUMBEROFRECENTSTYLES);
            foreach (RecentStyle val in System.Enum.GetValues(typeof(RecentStyle)))
            {
                recentAppearances.Add(this.GetRecentAppearance(val));
            }
            return recentAppearances;
        }

        internal void HookupDropDown(StyleSelectorDropDownButton owner)
        {
            this.DropDownControl.Owner = owner;
            owner.PopupItem = this.Popup;
        }

        internal void InitializeDefaultFont(string fontName, float fontSize)
        { 
            this.defaultFontName = fontName;
            this.defaultFontSize = fontSize;
        }

        /// <summary>
        /// Returns the first preset matching by IsSameStyle. Style01 comes out when there is no
        /// match, so callers must check the return value.
        /// </summary>
        internal bool IsDefaultStyle(AppearanceBase appearance, out DefaultStyle defaultStyle)
        {
            defaultStyle = DefaultStyle.Style01;
            if (appearance != null)
            {
                foreach (DefaultStyle val in System.Enum.GetValues(typeof(DefaultStyle)))
                {
                    if (IsSameStyle(appearance, this.GetDefaultAppearance(val)))
                    {
                        defaultStyle = val;
                        return true;
                    }
                }
            }
            return false;
        }
        
        internal bool IsRecentStyle(AppearanceBase appearance, out RecentStyle recentStyle)
        {
            recentStyle = RecentStyle.RecentStyle1;
            if (appearance != null)
            {
                foreach (RecentStyle val in System.Enum.GetValues(typeof(RecentStyle)))
                {
                    if (IsSameStyle(appearance, this.GetRecentAppearance(val)))
                    {
                        recentStyle = val;
                        return true;
                    }
                }
            }
            return false;
        }
        
        internal void UnhookDropDown(StyleSelectorDropDownButton owner)
        {
            // Only the owner's popup link is cleared. The dropdown keeps its Owner until it is
            // replaced.
            owner.PopupItem = null;
        }

        protected virtual Color GetDefaultBackColor(int index)
        {
            // The index is the preset's position, 0 to 23. For example, index 6 gives RGB (211,
            // 64, 75).
            return Color.FromArgb(this.BackColorPaletteR[index], this.BackColorPaletteG[index], this.BackColorPaletteB[index]);
        }

        protected virtual Color GetDefaultForeColor(int index)
        {
            return Color.FromArgb(this.ForeColorPaletteR[index], this.ForeColorPaletteG[index], this.ForeColorPaletteB[index]);
        }
        
        private void popup_Opened(object sender, System.EventArgs e)
        {
            // Focus is moved to the dropdown when the popup opens so it takes keyboard input.
            this.DropDownControl.Focus();
        }

    }
}
