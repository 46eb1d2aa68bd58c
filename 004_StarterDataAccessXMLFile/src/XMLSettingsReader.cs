/*
 * Loads the application settings from the XML file whose path Settings.GetFilename supplies, fixed
 * once in the constructor. GetSettings deserializes that file, substitutes a default Settings
 * object when deserialization yields null, and otherwise echoes the raw file text to the trace
 * output. Errors appear in a message box.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;
using Starter.Common;
using StarterDataAccess.XMLFile.XML;

namespace StarterDataAccess.XMLFile
{
    public class XMLSettingsReader : ISettingsReader
    {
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

        public XMLSettingsReader()
        {
            string MethodeInfo = string.Format("{0} - {1}", "XMLSettingsReader", "Sub New()");
            try
            {
                this.FilePath = Starter.Common.Settings.GetFilename();
                this.FileLoader = new XMLFileLoader(this.FilePath);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, MethodeInfo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
        }

        public Starter.Common.Settings GetSettings()
        {
            Starter.Common.Settings xRetVal = null;

            string MethodeInfo = string.Format("{0} - {1}", "XMLSettingsReader", "GetSettings");
            try
            {
                Trace.WriteLine($"{MethodeInfo}");
                // Get from XML File
                xRetVal = Starter.Common.Settings.XmlDeserialize(this.FilePath);
                // A null result is replaced by default settings, so callers get an object unless
                // an exception occurs.
                if (xRetVal == null)
                {
                    xRetVal = new Starter.Common.Settings();
                }
                else
                {
                    // The raw XML is traced only when deserialization produced an object.
                    Trace.WriteLine(File.ReadAllText(this.FilePath));
                }
            }
            catch (Exception ex)
            {
                // If deserialization throws, null is returned; if only the trace echo throws, the
                // settings already deserialized are still returned.
                MessageBox.Show(ex.Message, MethodeInfo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
            return xRetVal;
        }
    }
}
