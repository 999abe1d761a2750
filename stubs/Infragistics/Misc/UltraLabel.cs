// Stand-in for Infragistics.Win.Misc.UltraLabel, UltraPanel and UltraDesktopAlert: a Label, a Panel and a small alert window.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.Misc
{
    /// <summary>
    /// A WinForms Label and Panel carry an Appearance. The label applies it when the control is
    /// created and maps BorderStyleOuter onto no border, a 3D border or a single border. The
    /// desktop alert only holds a list of buttons.
    /// </summary>
    public class UltraLabel : Label
    {
        Appearance appearance; UIElementBorderStyle outer; bool wrap = true;
        public UltraLabel() { AutoSize = false; }
        public Appearance Appearance { get => appearance ?? Appearance.Swap(ref appearance, null, Apply); set => Appearance.Swap(ref appearance, value, Apply); }
        void Apply(object s, EventArgs e) => appearance?.ApplyTo(this);
        public DefaultableBoolean UseOsThemes { get; set; }
        public bool WrapText { get => wrap; set { wrap = value; AutoEllipsis = !value; } }
        public UIElementBorderStyle BorderStyleOuter
        {
            get => outer;
            set { outer = value; BorderStyle = value == UIElementBorderStyle.None || value == UIElementBorderStyle.Default ? BorderStyle.None : value == UIElementBorderStyle.Inset || value == UIElementBorderStyle.InsetSoft || value == UIElementBorderStyle.Raised || value == UIElementBorderStyle.RaisedSoft ? BorderStyle.Fixed3D : BorderStyle.FixedSingle; }
        }
        protected override void OnCreateControl() { base.OnCreateControl(); Apply(this, EventArgs.Empty); }
    }

    public class UltraPanel : Panel
    {
        Appearance appearance;
        public Appearance Appearance { get => appearance ?? Appearance.Swap(ref appearance, null, Apply); set => Appearance.Swap(ref appearance, value, Apply); }
        void Apply(object s, EventArgs e) => appearance?.ApplyTo(this);
        /// <summary>The area holding the panel's child controls (the panel itself).</summary>
        public Control ClientArea => this;
    }

    public class UltraDesktopAlertButton
    {
        public string Key { get; set; }
        public Appearance Appearance { get; set; } = new Appearance();
    }

    public class UltraDesktopAlertButtonsCollection : List<UltraDesktopAlertButton>
    {
        public new void AddRange(IEnumerable<UltraDesktopAlertButton> buttons) => base.AddRange(buttons);
    }

    public class UltraDesktopAlert : Component, ISupportInitialize
    {
        public UltraDesktopAlert() { }
        public UltraDesktopAlert(IContainer container) { container?.Add(this); }
        public UltraDesktopAlertButtonsCollection AlertButtons { get; } = new UltraDesktopAlertButtonsCollection();
        public void BeginInit() { }
        public void EndInit() { }
    }
}
