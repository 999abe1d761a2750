// Stand-in for Infragistics.Win.UltraWinEditors.UltraWinCalc.UltraCalculator and CalculatorButton(s): a keypad calculator with a display and a memory.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinEditors.UltraWinCalc
{
    public class CalculatorButton
    {
        public CalculatorButton() { }
        public CalculatorButton(int index) { Index = index; }
        public int Index { get; }
        public string Key { get; set; }
        public string Text { get; set; }
        public Keys KeyCodeValue { get; set; }
        public Keys KeyCodeAlternateValue { get; set; }
    }

    public class CalculatorButtonsCollection : List<CalculatorButton>
    {
        internal event EventHandler Changed;
        public new void AddRange(IEnumerable<CalculatorButton> buttons) { base.AddRange(buttons); Changed?.Invoke(this, EventArgs.Empty); }
    }

    public class UltraCalculator : Control, ISupportInitialize
    {
        static readonly string[] KeyLayout = { "MC", "MR", "MS", "M+", "Back", "7", "8", "9", "/", "CE", "4", "5", "6", "*", "C", "1", "2", "3", "-", "=", "0", "+/-", ".", "+", "%" };
        readonly Label display = new Label { Dock = DockStyle.Top, Height = 30, TextAlign = ContentAlignment.MiddleRight, BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, BackColor = Color.White, Text = "0" };
        readonly TableLayoutPanel pad = new TableLayoutPanel { Dock = DockStyle.Fill, ColumnCount = 5, RowCount = 5 };
        readonly Dictionary<string, Button> keyButtons = new Dictionary<string, Button>();
        Appearance appearance;
        string entry = "0"; decimal acc; string pendingOp; bool newEntry = true; decimal memory;

        public UltraCalculator()
        {
            SetStyle(ControlStyles.Selectable, true);
            for (int i = 0; i < 5; i++) { pad.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 20)); pad.RowStyles.Add(new RowStyle(SizeType.Percent, 20)); }
            foreach (var k in KeyLayout)
            {
                var b = new NoFocusButton { Text = k, Dock = DockStyle.Fill, Margin = new Padding(1) };
                var key = k; b.Click += (s, e) => { PushButton(key); Focus(); };
                keyButtons[k] = b; pad.Controls.Add(b);
            }
            Controls.Add(pad); Controls.Add(display);
            Buttons.Changed += (s, e) => { foreach (var cb in Buttons) if (cb.Key != null && keyButtons.TryGetValue(cb.Key, out var b) && cb.Text != null) b.Text = cb.Text; };
            Size = new Size(200, 200);
        }

        sealed class NoFocusButton : Button { public NoFocusButton() { SetStyle(ControlStyles.Selectable, false); } }

        public Appearance Appearance { get => appearance ?? Appearance.Swap(ref appearance, null, Apply); set => Appearance.Swap(ref appearance, value, Apply); }
        void Apply(object s, EventArgs e) { if (appearance != null && !appearance.BackColor.IsEmpty) BackColor = appearance.BackColor; if (appearance != null && !appearance.ForeColor.IsEmpty) ForeColor = appearance.ForeColor; }
        /// <summary>
        /// BorderStyle and ShowFocus are only stored in this stub: no border or focus cue is drawn
        /// from them, whereas on the Infragistics control these settings change how it is drawn.
        /// </summary>
        public UIElementBorderStyle BorderStyle { get; set; }
        public bool ShowFocus { get; set; }
        public CalculatorButtonsCollection Buttons { get; } = new CalculatorButtonsCollection();
        public override string Text { get => entry; set { entry = string.IsNullOrEmpty(value) ? "0" : value; ShowEntry(); } }
        /// <summary>The memory value, invariant culture (decimal point '.').</summary>
        public string MemoryValue => memory.ToString(CultureInfo.InvariantCulture);
        public void MemoryStore() => memory = Current;

        decimal Current => decimal.TryParse(entry, NumberStyles.Number, CultureInfo.InvariantCulture, out var d) ? d : 0;
        void ShowEntry() { var sep = keyButtons["."].Text; display.Text = entry.Replace(".", sep == "." ? "." : sep); }

        /// <summary>Performs the calculator key <paramref name="key"/> (digit, ".", + - * / %, =, C, CE, Back, MC, MR, MS, M+, +/-).</summary>
        public void PushButton(string key)
        {
            if (key.Length == 1 && char.IsDigit(key[0])) { entry = newEntry || entry == "0" ? key : entry + key; newEntry = false; }
            else switch (key)
            {
                case ".": case ",": if (newEntry) { entry = "0."; newEntry = false; } else if (!entry.Contains(".")) entry += "."; break;
                case "+": case "-": case "*": case "/": Calculate(); pendingOp = key; newEntry = true; break;
                case "=": Calculate(); pendingOp = null; newEntry = true; break;
                case "%": entry = Fmt(acc * Current / 100); newEntry = true; break;
                case "C": acc = 0; pendingOp = null; entry = "0"; newEntry = true; break;
                case "CE": entry = "0"; newEntry = true; break;
                case "Back": if (!newEntry) entry = entry.Length > 1 ? entry.Substring(0, entry.Length - 1) : "0"; break;
                case "+/-": entry = Fmt(-Current); break;
                case "MC": memory = 0; break;
                case "MR": entry = Fmt(memory); newEntry = true; break;
                case "MS": memory = Current; break;
                case "M+": memory += Current; break;
            }
            ShowEntry();
        }

        void Calculate()
        {
            if (newEntry && pendingOp != null) return;
            var cur = Current;
            try
            {
                switch (pendingOp)
                {
                    case "+": acc += cur; break;
                    case "-": acc -= cur; break;
                    case "*": acc *= cur; break;
                    case "/": acc = cur == 0 ? 0 : acc / cur; break;
                    default: acc = cur; break;
                }
            }
            catch (OverflowException) { acc = 0; }
            entry = Fmt(acc);
        }
        static string Fmt(decimal d) => d.ToString("0.############", CultureInfo.InvariantCulture);

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (e.Handled) return;
            char c = e.KeyChar;
            if (char.IsDigit(c)) PushButton(c.ToString());
            else if (c == '.' || c == ',') PushButton(".");
            else if (c == '=' ) PushButton("=");
            else if (c == '%') PushButton("%");
            else if (c == '\b') PushButton("Back");
            else return;
            e.Handled = true;
        }
        protected override bool IsInputKey(Keys keyData) => (keyData & Keys.KeyCode) == Keys.Enter || base.IsInputKey(keyData);
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (!e.Handled && e.KeyCode == Keys.Enter) { PushButton("="); e.Handled = true; }
            if (!e.Handled && e.KeyCode == Keys.Delete) { PushButton("CE"); e.Handled = true; }
        }
        protected override void OnMouseDown(MouseEventArgs e) { Focus(); base.OnMouseDown(e); }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
