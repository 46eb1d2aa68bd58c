/*
 * Writes a PCDVersions collection to the XML file given by PCDVersions.GetFilename. The
 * constructor stores that path in FilePath, and SerializePcdmisVersionsToXMLFile returns true on
 * success or shows the error and returns false.
 */
using System;
using System.Windows.Forms;
using Starter.Common;
using StarterDataAccess.XMLFile.XML;

namespace StarterDataAccess.XMLFile
{
    public class XMLVersionWriter : IVersionWriter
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

        public XMLVersionWriter()
        {
            string MethodeInfo = string.Format("{0} - {1}", "XMLVersionReader", "Sub New()");
            try
            {
                this.FilePath = Starter.Common.PCDVersions.GetFilename();
                this.FileLoader = new XMLFileLoader(this.FilePath);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, MethodeInfo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
        }

        public bool SerializePcdmisVersionsToXMLFile(PCDVersions _PCDVersions)
        {
            bool xRetVal = false;

            string MethodeInfo = string.Format("{0} - {1}", "XMLVersionWriter", "SerializePcdmisVersionsToXMLFile");
            try
            {
                // To file
                var _FilePath = PCDVersions.GetFilename();
                // The local _FilePath hides the field of the same name, and the target comes from
                // GetFilename rather than the FilePath property, so changing FilePath does not
                // move the output; XMLVersionReader may read the standard versions file instead of
                // this one.
                _PCDVersions.XMLSerialize(_FilePath);
                xRetVal = true;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, MethodeInfo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }

            return xRetVal;
        }
    }
}
