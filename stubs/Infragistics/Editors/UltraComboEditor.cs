// Stand-in for Infragistics.Win.UltraWinEditors.UltraComboEditor: a ComboBox showing Items (ValueListItems) or a DataSource (DisplayMember/ValueMember) whose Value is the selected data value.
using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinEditors
{
    public class UltraComboEditor : TextEditorControlBase
    {
        readonly ValueListItemsCollection items = new ValueListItemsCollection();
        object dataSource; string displayMember, valueMember;
        DropDownStyle dropDownStyle; bool readOnly, filling;
        AutoCompleteMode autoComplete;
        object lastValue;

        public UltraComboEditor() : base(new ComboBox { DropDownStyle = ComboBoxStyle.DropDown, IntegralHeight = false })
        {
            // Its own binding context: two combos of a form bound to one list (a card's town and birth place) each keep
            // their own position, as the real editor's do, instead of sharing the form's CurrencyManager of that list.
            Box.BindingContext = new BindingContext();
            items.Changed += (s, e) => FillItems();
            Box.SelectedIndexChanged += (s, e) => { if (!filling) RaiseIfChanged(); };
            Box.TextChanged += (s, e) => { if (!filling && Box.SelectedIndex < 0) RaiseIfChanged(); };
        }
        ComboBox Box => (ComboBox)Inner;

        public event EventHandler ValueChanged;
        protected virtual void OnValueChanged(EventArgs e) { if (!Initializing) ValueChanged?.Invoke(this, e); }
        void RaiseIfChanged() { var v = Value; if (Equals(v, lastValue)) return; lastValue = v; OnValueChanged(EventArgs.Empty); }

        /// <summary>The list items; when a DataSource is bound, a snapshot of its rows as items.</summary>
        public ValueListItemsCollection Items
        {
            get
            {
                if (dataSource == null) return items;
                var snap = new ValueListItemsCollection();
                for (int i = 0; i < Box.Items.Count; i++) snap.Add(ItemAt(i));
                return snap;
            }
        }

        void FillItems()
        {
            if (dataSource != null) return;
            var v = Value;
            filling = true;
            try { Box.BeginUpdate(); Box.Items.Clear(); foreach (var it in items) Box.Items.Add(it); Box.EndUpdate(); }
            finally { filling = false; }
            SelectValue(v);
        }

        public object DataSource
        {
            get => dataSource;
            set
            {
                filling = true;
                try
                {
                    dataSource = value;
                    Box.DataSource = null; Box.Items.Clear();
                    if (value != null)
                    {
                        Box.DataSource = value is IListSource || value is IList ? value : null;
                        var shown = string.IsNullOrEmpty(displayMember) ? valueMember : displayMember;   // without a DisplayMember the values are shown
                        if (!string.IsNullOrEmpty(shown)) Box.DisplayMember = shown;
                        if (!string.IsNullOrEmpty(valueMember)) Box.ValueMember = valueMember;
                    }
                    else foreach (var it in items) Box.Items.Add(it);
                    Box.SelectedIndex = -1; Box.Text = "";
                }
                finally { filling = false; }
                lastValue = Value;
            }
        }
        public string DisplayMember { get => displayMember; set { displayMember = value; if (dataSource != null) KeepSelection(() => Box.DisplayMember = value); } }
        /// <summary>Without a DisplayMember the ValueMember is also what the list shows.</summary>
        public string ValueMember { get => valueMember; set { valueMember = value; if (dataSource != null) KeepSelection(() => { Box.ValueMember = value; if (string.IsNullOrEmpty(displayMember)) Box.DisplayMember = value; }); } }

        /// <summary>Changing a member keeps the selection and raises no ValueChanged (Mono's ComboBox selects its first row on rebinding).</summary>
        void KeepSelection(Action change)
        {
            int i = Box.SelectedIndex; bool wasFilling = filling; filling = true;
            try { change(); Box.SelectedIndex = i < Box.Items.Count ? i : -1; }
            catch (ArgumentException) { }
            finally { filling = wasFilling; }
            lastValue = Value;
        }

        ValueListItem ItemAt(int i)
        {
            if (i < 0 || i >= Box.Items.Count) return null;
            var o = Box.Items[i];
            if (o is ValueListItem vi) return vi;
            object dv = o;
            if (!string.IsNullOrEmpty(valueMember) && o is DataRowView r && r.Row.Table.Columns.Contains(valueMember)) dv = r[valueMember];
            return new ValueListItem(dv, Box.GetItemText(o));
        }

        public int SelectedIndex { get => Box.SelectedIndex; set => Box.SelectedIndex = value < Box.Items.Count ? value : -1; }
        public ValueListItem SelectedItem => ItemAt(Box.SelectedIndex);

        /// <summary>Data value of the selected item; without a selection, the typed text. Nothing and DBNull clear the selection.</summary>
        public object Value
        {
            get { var it = SelectedItem; return it != null ? it.DataValue : BoxText; }
            set { SelectValue(value); RaiseIfChanged(); }
        }

        void SelectValue(object value)
        {
            bool wasFilling = filling; filling = true;
            try
            {
                if (value == null || value is DBNull) { Box.SelectedIndex = -1; Box.Text = ""; return; }
                for (int i = 0; i < Box.Items.Count; i++)
                {
                    var dv = ItemAt(i).DataValue;
                    if (Equals(dv, value) || (dv != null && Convert.ToString(dv) == Convert.ToString(value))) { Box.SelectedIndex = i; return; }
                }
                Box.SelectedIndex = -1;
                if (Box.DropDownStyle != ComboBoxStyle.DropDownList) Box.Text = Convert.ToString(value);
            }
            finally { filling = wasFilling; }
        }

        /// <summary>A drop-down list without a selection shows nothing (Mono's ComboBox answers the bound list's current row).</summary>
        string BoxText => Box.DropDownStyle == ComboBoxStyle.DropDownList && Box.SelectedIndex < 0 ? "" : Box.Text;

        public override string Text
        {
            get => BoxText;
            set
            {
                if (Box.DropDownStyle == ComboBoxStyle.DropDownList) { int i = Box.FindStringExact(value ?? ""); Box.SelectedIndex = i; }
                else Box.Text = value ?? "";
            }
        }

        public DropDownStyle DropDownStyle
        {
            get => dropDownStyle;
            set { dropDownStyle = value; var t = Box.Text; Box.DropDownStyle = value == DropDownStyle.DropDownList ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown; if (value != DropDownStyle.DropDownList) Box.Text = t; }
        }
        public AutoCompleteMode AutoCompleteMode
        {
            get => autoComplete;
            set
            {
                autoComplete = value;
                Box.AutoCompleteMode = value == AutoCompleteMode.Append ? System.Windows.Forms.AutoCompleteMode.Append : value == AutoCompleteMode.Suggest ? System.Windows.Forms.AutoCompleteMode.Suggest : value == AutoCompleteMode.SuggestAppend ? System.Windows.Forms.AutoCompleteMode.SuggestAppend : System.Windows.Forms.AutoCompleteMode.None;
                Box.AutoCompleteSource = Box.AutoCompleteMode == System.Windows.Forms.AutoCompleteMode.None ? AutoCompleteSource.None : AutoCompleteSource.ListItems;
            }
        }
        public int MaxLength { get => Box.MaxLength; set => Box.MaxLength = value; }
        /// <summary>
        /// ReadOnly here disables the whole inner ComboBox, so the control also looks greyed and
        /// cannot take focus; the Infragistics combo editor blocks changes but stays enabled.
        /// </summary>
        public override bool ReadOnly { get => readOnly; set { readOnly = value; Box.Enabled = !value; } }
        /// <summary>
        /// DropDownButtonDisplayStyle is only stored in this stub and the ComboBox always shows its
        /// own drop-down arrow; in the Infragistics editor this setting decides when the drop-down
        /// button is shown.
        /// </summary>
        public ButtonDisplayStyle DropDownButtonDisplayStyle { get; set; }
        public override void EndInit() { base.EndInit(); lastValue = Value; }
    }
}
