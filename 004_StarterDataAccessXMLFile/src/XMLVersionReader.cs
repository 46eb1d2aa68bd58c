/*
 * Reads the list of PCDVersion entries from an XML file chosen once in the constructor. The
 * constructor asks the given settings reader for settings. It uses the standard versions file when
 * the settings enable it and the file exists, and falls back to PCDVersions.GetFilename otherwise.
 * GetPcdmisVersions deserializes the file again on each call, GetPcdmisVersion searches that
 * result by name, and GetSelectedVersion picks an entry by the remembered radio-button index.
 * Failures are shown in a message box and yield null.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Starter.Common;
using StarterDataAccess.XMLFile.XML;

namespace StarterDataAccess.XMLFile
{
    public class XMLVersionReader : IVersionReader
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

        /// <summary>
        /// Settings read once in the constructor; GetSelectedVersion's parameter of the same name
        /// hides this field there.
        /// </summary>
        private Settings settings;

        public XMLVersionReader(ISettingsReader _SettingsReader)
        {
            string MethodeInfo = string.Format("{0} - {1}", "XMLVersionReader", "Sub New()");
            try
            {
                // If GetSettings returns null, the next line throws and the catch runs, leaving
                // FilePath null and FileLoader unset.
                settings = _SettingsReader.GetSettings();

                // Which versions file is used
                if (settings.IsReadFromStandardVersionsFile && new FileInfo(settings.StandardVersionsFile).Exists)
                {
                    // From StandardVersionsFile
                    this.FilePath = settings.StandardVersionsFile;
                }

                // Fallback to User Directory
                if (string.IsNullOrEmpty(this.FilePath))
                {
                    // FilePath is still empty here when the standard file is disabled or missing,
                    // so the per-user versions file is used instead.
                    this.FilePath = PCDVersions.GetFilename();
                }

                this.FileLoader = new XMLFileLoader(this.FilePath);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, MethodeInfo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
        }

        public PCDVersion GetSelectedVersion(Settings settings, PCDVersions pcdVersions)
        {
            PCDVersion xRetVal = null;

            string MethodInfo = string.Format("{0} - {1}", "XMLVersionReader", "GetSelectedVersion");
            try
            {
                // Valid indexes run from 0 to Count - 1; for example, with 3 versions, index 2
                // returns the third entry, while -1 or 3 fall through to the last entry.
                if (settings.IndexLastUsedRadiobutton > -1 && settings.IndexLastUsedRadiobutton < pcdVersions.Count)
                {
                    xRetVal = pcdVersions[settings.IndexLastUsedRadiobutton];
                }
                else
                {
                    // Out-of-range case: the caller's settings object is changed so the index
                    // points at the last entry; with an empty list nothing is changed and null is
                    // returned.
                    var xTmp = pcdVersions.LastOrDefault();
                    if (xTmp != null)
                    {
                        settings.IndexLastUsedRadiobutton = pcdVersions.IndexOf(xTmp);
                    }
                    xRetVal = pcdVersions.LastOrDefault();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, MethodInfo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
            return xRetVal;
        }

        public PCDVersion GetPcdmisVersion(string versionsName)
        {
            PCDVersion xRetVal = null;

            string MethodInfo = string.Format("{0} - {1}", "XMLVersionReader", "GetPcdmisVersion");
            try
            {
                IEnumerable<PCDVersion> xTmp = GetPcdmisVersions();
                // Matching is ordinal and case-sensitive, and null names count as empty, so a null
                // versionsName matches an entry whose name is null or empty; among duplicate names
                // the first one wins.
                xRetVal = xTmp?.FirstOrDefault(p => string.CompareOrdinal(p.VersionsName ?? string.Empty, versionsName ?? string.Empty) == 0);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, MethodInfo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
            // Return rueckgabe
            return xRetVal;
        }

        public IEnumerable<PCDVersion> GetPcdmisVersions()
        {
            IEnumerable<PCDVersion> xRetVal = null;

            string MethodInfo = string.Format("{0} - {1}", "XMLVersionReader", "GetPcdmisVersions");
            try
            {
                // Get from XML File
                xRetVal = PCDVersions.XmlDeserialize(this.FilePath);
                // Deserialization runs before this check; the file text is traced only when the
                // file exists.
                if (new FileInfo(this.FilePath).Exists)
                {
                    Trace.WriteLine(File.ReadAllText(this.FilePath));
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, MethodInfo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }

            // Return rueckgabe
            return xRetVal;
        }
    }
}
