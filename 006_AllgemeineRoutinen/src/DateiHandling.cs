using System.IO;
using System.Windows.Forms;

namespace AllgemeineRoutinen
{
    public class DateiHandling
    {
        public DateiHandling()
        {
        }
        
        

        // ********************************************************
        // **** überprüft, ob die Datei im angegebenen Pfad existiert ( true, oder false)
        // *** mit kompletten Pfad
        // ********************************************************
        public static bool check_IfFileExists(string FilePath)
        {
            // FileInfo does not throw for a missing file; Exists is false then, and also for a
            // directory path.
            var finfo = new FileInfo(FilePath);
            return finfo.Exists;
        }

        // ********************************************************
        // **** gibt das Verzeichnis der angegebenen Datei wieder
        // ********************************************************
        public static string get_FileDirectoryByVal(string FilePath)
        {
            var finfo = new FileInfo(FilePath);
            // Returns null when the path has no parent directory, for example a root.
            return finfo.DirectoryName;
        }
        // *********************************
        // **** gibt den Namen der Datei wieder, die gestartet wurde
        // *********************************
        public static string getExeName()
        {
            // This is the path of the started program's executable file, also when called
            // from another assembly.
            return Application.ExecutablePath;
        }// end function
    }
}
