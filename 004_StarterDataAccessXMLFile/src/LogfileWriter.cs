/*
 * Sets up and manages a trace log file inside a per-user folder under LocalApplicationData. The
 * constructor that takes a listener creates that folder and opens the log with FileMode.Create,
 * which empties any earlier log. It then attaches a TextWriterTraceListener to the process-wide
 * Trace output, so later Trace.WriteLine calls from anywhere also land in the file.
 * CloseOpenFileStream closes that stream, while OpenLogfile and OpenLogfileFolder hand the file or
 * its folder to the shell. Constructors and methods show failures in a message box and return
 * their default result instead of throwing.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;
using Starter.Common;
using StarterDataAccess.XMLFile.XML;

namespace StarterDataAccess.XMLFile
{
    public class LogfileWriter : ILogfileReader
    {
        /// <summary>
        /// Only the listener constructor sets this; after the parameterless constructor it stays
        /// null, which CloseOpenFileStream checks before closing.
        /// </summary>
        private FileStream FileStreamLogfile;

        private IXMLFileLoader _FileLoader;

        public IXMLFileLoader FileLoader
        {
            get
            {
                return _FileLoader;
            }
            set
            {
                _FileLoader = value;
            }
        }

        private string _FilePath;

        public string FilePath
        {
            get
            {
                return _FilePath;
            }
            set
            {
                _FilePath = value;
            }
        }

        /// <summary>
        /// Static, so all instances share one folder; it is created only by the listener
        /// constructor, not when this field is initialized.
        /// </summary>
        private static readonly DirectoryInfo LocalApplicationDataDirectoryInfo = new DirectoryInfo($"{Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)}\\ExampleVendor\\Starter");

        /// <summary>
        /// GetFilename returns this path, so FilePath and the log file are the same file.
        /// </summary>
        private static readonly string LogfileFullNane = $"{LocalApplicationDataDirectoryInfo.FullName}\\StarterLogfile.txt";

        /// <summary>
        /// Unlike the listener constructor, this one neither creates the folder nor opens the log;
        /// its timestamped trace line goes only to listeners already registered.
        /// </summary>
        public LogfileWriter()
        {
            string MethodeInfo = string.Format("{0} - {1}", "XMLSettingsReader", "Sub New()");

            try
            {
                this.FilePath = this.GetFilename();
                // The loader only keeps the path; nothing is read here.
                this.FileLoader = new XMLFileLoader(this.FilePath);
                Trace.WriteLine(DateHelper.GetTimeStampedString(MethodeInfo));
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, MethodeInfo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
        }

        /// <summary>
        /// The new listener is handed back through the ref parameter so the caller holds it and can
        /// remove or dispose it later.
        /// </summary>
        public LogfileWriter(ref TextWriterTraceListener _TL)
        {
            string MethodeInfo = string.Format("{0} - {1}", "XMLSettingsReader", "Sub New(1)");

            try
            {
                // The folder must exist before the FileStream is opened, or FileMode.Create fails
                // with DirectoryNotFoundException.
                if (!LocalApplicationDataDirectoryInfo.Exists)
                {
                    LocalApplicationDataDirectoryInfo.Create();
                }

                this.FilePath = this.GetFilename();
                this.FileLoader = new XMLFileLoader(this.FilePath);

                // Logfile Verbindung
                FileStreamLogfile = new FileStream(LogfileFullNane, FileMode.Create);
                // Registering in Trace.Listeners makes every Trace.WriteLine in the process also
                // write to this stream, not just calls from this class.
                _TL = new TextWriterTraceListener(FileStreamLogfile);
                Trace.Listeners.Add(_TL);
                // With AutoFlush on, each entry reaches the file as it is written, so the log
                // stays current even if the stream is never flushed by hand.
                Trace.AutoFlush = true;
                Trace.WriteLine(DateHelper.GetTimeStampedString("Logfile created"));
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, MethodeInfo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
        }

        public bool CloseOpenFileStream()
        {
            bool xRetVal = false;
            string MethodeInfo = string.Format("{0} - {1}", "XMLSettingsReader", "CloseOpenFileStream");

            try
            {
                // The message is traced before Close so that it still lands in the file.
                Trace.WriteLine(DateHelper.GetTimeStampedString("CloseOpenFileStream"));
                // Fall1
                if (FileStreamLogfile != null)
                {
                    // Only the stream is closed here; the listener stays in Trace.Listeners.
                    FileStreamLogfile.Close();
                }

                // Return Value
                xRetVal = true;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, MethodeInfo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }

            // Return rueckgabe
            return xRetVal;
        }

        /// <summary>
        /// UseShellExecute lets the operating system open the text file with its associated
        /// program, and ErrorDialog shows the system's own dialog if it cannot; true means
        /// Process.Start returned without an exception.
        /// </summary>
        public bool OpenLogfile()
        {
            bool xRetVal = false;
            string MethodeInfo = string.Format("{0} - {1}", "XMLSettingsReader", "OpenLogfile");

            try
            {
                Trace.WriteLine(DateHelper.GetTimeStampedString("OpenLogfile"));
                Trace.WriteLine($"{MethodeInfo}");
                Trace.WriteLine($"{MethodeInfo} LogfileFullNane = {LogfileFullNane}");

                if (!string.IsNullOrEmpty(LogfileFullNane))
                {
                    var psi = new ProcessStartInfo()
                    {
                        FileName = LogfileFullNane,
                        UseShellExecute = true,
                        ErrorDialog = true
                    };
                    Process.Start(psi);
                    xRetVal = true;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, MethodeInfo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }

            // Return rueckgabe
            return xRetVal;
        }

        /// <summary>
        /// The folder is not created here, so if it does not exist yet the shell or the catch block
        /// reports the failure and the method returns false.
        /// </summary>
        public bool OpenLogfileFolder()
        {
            bool xRetVal = false;
            string MethodeInfo = string.Format("{0} - {1}", "XMLSettingsReader", "OpenLogfileFolder");

            try
            {
                // Empty?
                if (!string.IsNullOrEmpty(LocalApplicationDataDirectoryInfo.FullName))
                {
                    var psi = new ProcessStartInfo()
                    {
                        FileName = LocalApplicationDataDirectoryInfo.FullName,
                        UseShellExecute = true,
                        ErrorDialog = true
                    };
                    Process.Start(psi);

                    // Return Value
                    xRetVal = true;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, MethodeInfo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }

            // Return rueckgabe
            return xRetVal;
        }

        /// <summary>
        /// Returns the fixed log path; both constructors take FilePath from here.
        /// </summary>
        public string GetFilename()
        {
            string xRetVal = null;
            string MethodeInfo = string.Format("{0} - {1}", "PCDVersions", "GetFilename");

            try
            {
                // Read Logfile from AppData Folder
                xRetVal = LogfileFullNane;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, MethodeInfo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }

            // Return rueckgabe
            return xRetVal;
        }
    }
}
