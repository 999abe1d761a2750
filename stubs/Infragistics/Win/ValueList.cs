// Stand-in for Infragistics.Win.IValueList, ValueList, ValueListItem, ValueListItemsCollection and ValueListsCollection: lists of (data value, display text) pairs.
using System;
using System.Collections;
using System.Collections.Generic;

namespace Infragistics.Win
{
    public interface IValueList
    {
        /// <summary>Data value of the item at <paramref name="index"/>.</summary>
        object GetValue(int index);
        /// <summary>Data value of the item showing <paramref name="text"/>; <paramref name="index"/> gets its position (-1 if none).</summary>
        object GetValue(string text, ref int index);
        int SelectedItemIndex { get; }
    }

    public class ValueListItem
    {
        public ValueListItem() { }
        public ValueListItem(object dataValue, string displayText) { DataValue = dataValue; DisplayText = displayText; }
        public object DataValue { get; set; }
        string text;
        public string DisplayText { get => text ?? Convert.ToString(DataValue); set => text = value; }
        public override string ToString() => DisplayText;
    }

    public class ValueListItemsCollection : IEnumerable<ValueListItem>
    {
        readonly List<ValueListItem> items = new List<ValueListItem>();
        /// <summary>Raised after the list changes, so a control showing it refreshes.</summary>
        internal event EventHandler Changed;
        void Raise() => Changed?.Invoke(this, EventArgs.Empty);
        public ValueListItem this[int index] => items[index];
        public int Count => items.Count;
        public ValueListItem Add(object dataValue, string displayText) => Add(new ValueListItem(dataValue, displayText));
        public ValueListItem Add(object dataValue) => Add(new ValueListItem(dataValue, null));
        internal ValueListItem Add(ValueListItem item) { items.Add(item); Raise(); return item; }
        public void AddRange(ValueListItem[] list) { items.AddRange(list); Raise(); }
        public void Clear() { items.Clear(); Raise(); }
        internal void Sort(ValueListSortStyle style)
        {
            if (style == ValueListSortStyle.None) return;
            items.Sort((a, b) => string.Compare(a.DisplayText, b.DisplayText, StringComparison.CurrentCultureIgnoreCase) * (style == ValueListSortStyle.Descending ? -1 : 1));
        }
        public IEnumerator<ValueListItem> GetEnumerator() => items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => items.GetEnumerator();
    }

    public class ValueList : IValueList
    {
        public ValueList() { }
        public ValueListItemsCollection ValueListItems { get; } = new ValueListItemsCollection();
        ValueListSortStyle sort;
        public ValueListSortStyle SortStyle { get => sort; set { sort = value; ValueListItems.Sort(value); } }
        /// <summary>Index of the item last picked from this list (-1 when none); set by the control showing it.</summary>
        public int SelectedItemIndex { get; set; } = -1;
        public object GetValue(int index) => index >= 0 && index < ValueListItems.Count ? ValueListItems[index].DataValue : null;
        public object GetValue(string text, ref int index)
        {
            for (int i = 0; i < ValueListItems.Count; i++)
                if (string.Equals(ValueListItems[i].DisplayText, text, StringComparison.CurrentCultureIgnoreCase)) { index = i; return ValueListItems[i].DataValue; }
            index = -1; return null;
        }
        /// <summary>Display text of the item whose data value equals <paramref name="dataValue"/>, or null.</summary>
        internal string FindText(object dataValue)
        {
            foreach (var it in ValueListItems) if (Equals(it.DataValue, dataValue) || (it.DataValue != null && dataValue != null && it.DataValue.ToString() == dataValue.ToString())) return it.DisplayText;
            return null;
        }
    }

    public class ValueListsCollection : IEnumerable<ValueList>
    {
        readonly List<ValueList> lists = new List<ValueList>();
        readonly Dictionary<string, ValueList> keys = new Dictionary<string, ValueList>(StringComparer.OrdinalIgnoreCase);
        /// <summary>Registers <paramref name="list"/> under <paramref name="key"/> (the control that owns the lists calls this).</summary>
        internal void Add(string key, ValueList list) { keys[key] = list; if (!lists.Contains(list)) lists.Add(list); }
        public bool Exists(string key) => key != null && keys.ContainsKey(key);
        public void Remove(string key) { if (key != null && keys.TryGetValue(key, out var l)) { keys.Remove(key); lists.Remove(l); } }
        public IEnumerator<ValueList> GetEnumerator() => lists.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => lists.GetEnumerator();
    }
}
