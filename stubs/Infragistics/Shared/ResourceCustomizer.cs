// Stand-in for Infragistics.Shared.ResourceCustomizer: replacement texts for a control's built-in strings.
using System.Collections.Generic;

namespace Infragistics.Shared
{
    public class ResourceCustomizer
    {
        readonly Dictionary<string, string> strings = new Dictionary<string, string>();
        public void SetCustomizedString(string name, string value) => strings[name] = value;
        /// <summary>The text set for <paramref name="name"/>, or <paramref name="fallback"/>.</summary>
        public string GetCustomizedString(string name, string fallback = null) => strings.TryGetValue(name, out var s) ? s : fallback;
    }
}
