// Stands in for IWshRuntimeLibrary (Windows Script Host): a shortcut is written as a desktop-entry text file at the path asked for.
using System.IO;

namespace IWshRuntimeLibrary
{
    public interface IWshShortcut
    {
        string TargetPath { get; set; }
        string WorkingDirectory { get; set; }
        void Save();
    }

    public class WshShell
    {
        /// <summary>Returns the shortcut at pathLink; it is written by Save.</summary>
        public object CreateShortcut(string pathLink) => new WshShortcut(pathLink);
    }

    internal sealed class WshShortcut : IWshShortcut
    {
        private readonly string FullName;

        internal WshShortcut(string fullName) { FullName = Local(fullName); }

        public string TargetPath { get; set; } = "";
        public string WorkingDirectory { get; set; } = "";

        private static string Local(string path) => Path.DirectorySeparatorChar == '/' ? path.Replace('\\', '/') : path;

        public void Save()
        {
            string dir = Path.GetDirectoryName(FullName);
            if (!string.IsNullOrEmpty(dir)) Directory.CreateDirectory(dir);
            string target = Local(TargetPath);
            string exec = target.EndsWith(".exe", System.StringComparison.OrdinalIgnoreCase) ? "mono \"" + target + "\"" : "\"" + target + "\"";
            File.WriteAllText(FullName,
                "[Desktop Entry]\nType=Application\nName=" + Path.GetFileNameWithoutExtension(FullName) +
                "\nExec=" + exec + "\nPath=" + Local(WorkingDirectory) + "\n");
        }
    }
}
