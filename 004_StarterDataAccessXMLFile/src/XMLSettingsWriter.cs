/*
 * Saves settings to the file given by Settings.GetFilename, the same path XMLSettingsReader reads
 * from, so saved values come back on the next read.
 */
using System;
using System.Windows.Forms;
using Starter.Common;
using StarterDataAccess.XMLFile.XML;

namespace StarterDataAccess.XMLFile
{
    public class XMLSettingsWriter : ISettingsWriter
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

        public XMLSettingsWriter()
        {
            string MethodeInfo = string.Format("{0} - {1}", "XMLSettingsWriter", "Sub New()");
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

        /// <summary>
        /// Unlike the constructor, this has no try/catch: serialization errors, or a null
        /// _Settings, reach the caller as exceptions, and true is returned only when XMLSerialize
        /// completed.
        /// </summary>
        public bool SaveSettings(Starter.Common.Settings _Settings)
        {
            // To file
            _Settings.XMLSerialize(this.FilePath);
            return true;
        }
    }
}
