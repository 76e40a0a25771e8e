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
        /// <summary>
        /// Copies at most size characters, including the terminating null, into retVal; longer
        /// values are truncated.
        /// </summary>
        [DllImport("kernel32")]
        private static extern int GetPrivateProfileString(string section, string key, string def, System.Text.StringBuilder retVal, int size, string filePath);
    }
}
