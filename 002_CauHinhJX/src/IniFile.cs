/*
 * Reads and writes INI key/value pairs through the Windows profile-string API, resolving the path
 * once so each call targets the same file.
 */
using System.IO;
using System.Text;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace CauHinhJX  
{
    class IniFile
    {
        string Path;
        string EXE = Application.ProductName;

        [DllImport("kernel32")]
        private static extern long WritePrivateProfileString(string section, string key, string val, string filePath);
        [DllImport("kernel32")]
        private static extern int GetPrivateProfileString(string section, string key, string def, System.Text.StringBuilder retVal, int size, string filePath);

        public IniFile(string IniPath)
        {
            // A full path is needed because the profile API looks up bare file names in the
            // Windows directory.
            Path = new FileInfo(IniPath).FullName;
        }

        public string Read(string Key, string Section)
        {
            var RetVal = new StringBuilder(255);
            // A missing key returns the empty default, and longer values are cut to 254
            // characters.
            GetPrivateProfileString(Section, Key, "", RetVal, 255, Path);
            return RetVal.ToString();
        }

        public void Write(string Key, string Value, string Section)
        {
            WritePrivateProfileString(Section, Key, Value, Path);
        }
    }
}
