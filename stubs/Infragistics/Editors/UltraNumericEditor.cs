// Stand-in for Infragistics.Win.UltraWinEditors.UltraNumericEditor (and the UltraWinMaskedEdit enums): a TextBox holding a number of the NumericType, formatted by MaskInput.
using System;
using System.Globalization;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinMaskedEdit
{
    public enum MaskedEditTabNavigation { NextControl, NextSection, Field, Unmasked }
    public enum MaskMode { Raw, IncludeLiterals, IncludePromptChars, IncludeBoth, IncludeLiteralsWithPadding }
}

namespace Infragistics.Win.UltraWinEditors
{
    public enum NumericType { Integer, Double, Decimal }

    public class UltraNumericEditor : TextEditorControlBase
    {
        decimal value; NumericType numericType; string mask; bool formatting;
        public UltraNumericEditor() : base(new TextBox { TextAlign = HorizontalAlignment.Right })
        {
            Box.TextChanged += (s, e) => { if (!formatting) Parse(); };
            Box.Leave += (s, e) => { Clamp(); ShowValue(); };
            Box.Enter += (s, e) => OnAfterEnterEditMode(e);
            ShowValue();
        }
        TextBox Box => (TextBox)Inner;

        public event EventHandler ValueChanged;
        public event EventHandler AfterEnterEditMode;
        protected virtual void OnValueChanged(EventArgs e) { if (!Initializing) ValueChanged?.Invoke(this, e); }
        protected virtual void OnAfterEnterEditMode(EventArgs e) => AfterEnterEditMode?.Invoke(this, e);

        public NumericType NumericType { get => numericType; set { numericType = value; ShowValue(); } }
        public string MaskInput { get => mask ?? ""; set { mask = value; ShowValue(); } }
        public object MinValue { get; set; }
        public object MaxValue { get; set; }
        /// <summary>
        /// NullText, PromptChar, MaskDisplayMode and TabNavigation are only stored here. The box
        /// shows no prompt characters, and Tab always leaves the control. The Infragistics masked
        /// editor draws prompt characters in empty mask positions and can move Tab between
        /// sections.
        /// </summary>
        public string NullText { get; set; }
        public char PromptChar { get; set; } = '_';
        public UltraWinMaskedEdit.MaskMode MaskDisplayMode { get; set; }
        public UltraWinMaskedEdit.MaskedEditTabNavigation TabNavigation { get; set; }
        public override bool ReadOnly { get => Box.ReadOnly; set => Box.ReadOnly = value; }
        public void SelectAll() => Box.SelectAll();

        /// <summary>The number as Integer, Double or Decimal (by NumericType); Nothing, DBNull and "" set 0.</summary>
        public object Value
        {
            get => numericType == NumericType.Integer ? (object)(int)value : numericType == NumericType.Double ? (object)(double)value : value;
            set
            {
                decimal v = 0;
                if (value is string s) { if (!decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, out v)) decimal.TryParse(s, NumberStyles.Any, CultureInfo.InvariantCulture, out v); }
                else if (value != null && !(value is DBNull)) v = Convert.ToDecimal(value, CultureInfo.CurrentCulture);
                Set(Round(v)); ShowValue();
            }
        }

        int Decimals
        {
            get
            {
                if (numericType == NumericType.Integer) return 0;
                var token = System.Text.RegularExpressions.Regex.Match(MaskInput, @"\{\w+:-?\d+\.(\d+)\}");   // {double:9.2}: 9 integer, 2 fraction digits
                if (token.Success) return int.Parse(token.Groups[1].Value);
                int dot = MaskInput.LastIndexOf('.');
                if (dot < 0) return mask == null ? 2 : 0;
                int n = 0; for (int i = dot + 1; i < MaskInput.Length; i++) if (MaskInput[i] == 'n' || MaskInput[i] == '#') n++;
                return n;
            }
        }
        decimal Round(decimal v) => numericType == NumericType.Double && mask == null ? v : Math.Round(v, Decimals, MidpointRounding.AwayFromZero);
        void Set(decimal v) { if (v == value) return; value = v; OnValueChanged(EventArgs.Empty); }

        void Parse()
        {
            var t = Box.Text.Trim();
            if (t.Length == 0 || t == "-") { Set(0); return; }
            if (decimal.TryParse(t, NumberStyles.Number, CultureInfo.CurrentCulture, out var v)) Set(v);
        }
        void Clamp()
        {
            try
            {
                if (MinValue != null && value < Convert.ToDecimal(MinValue)) Set(Convert.ToDecimal(MinValue));
                if (MaxValue != null && value > Convert.ToDecimal(MaxValue)) Set(Convert.ToDecimal(MaxValue));
            }
            catch (OverflowException) { }
        }
        void ShowValue()
        {
            formatting = true;
            // MaskInput is used here only to choose the number of decimals and whether thousands
            // are grouped. Typing is not limited by the mask. Text that does not parse stays in
            // the box and leaves the value unchanged. The Infragistics editor accepts only the
            // keystrokes the mask allows.
            try { Box.Text = value.ToString((MaskInput.Contains(",") ? "N" : "F") + Decimals, CultureInfo.CurrentCulture); }
            finally { formatting = false; }
        }
    }
}
