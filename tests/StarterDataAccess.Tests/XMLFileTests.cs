/*
 * Tests the XML-backed settings, the PC-DMIS version lists, version selection and the trace log
 * file against the temporary data folder that TestFolder sets up. The constructor clears the
 * Starter folder, so each test starts from defaults. The assembly attribute makes the tests run
 * one at a time, so the tests never share that folder at once. Settings are read before versions,
 * as at program start, because reading them lays out the folder.
 */
using System.Diagnostics;
using System.IO;
using System.Linq;
using Starter.Common;
using StarterDataAccess.XMLFile;
using Xunit;

namespace StarterDataAccess.Tests
{
    public class XMLFileTests
    {
        public XMLFileTests()
        {
            // Touching Root runs TestFolder's static initializer, which sets XDG_DATA_HOME before
            // any reader resolves the data folder.
            Assert.NotNull(TestFolder.Root);
            if (Directory.Exists(TestFolder.StarterFolder))
            {
                // A recursive delete drops files that earlier tests saved, so the readers fall
                // back to defaults.
                Directory.Delete(TestFolder.StarterFolder, true);
            }
        }

        /// <summary>
        /// For example, Version("2024.2") gives InstallDir "C:\2024.2\pcdlrn.exe" and PPDir
        /// "programs", as the checks at 80 and 81 expect.
        /// </summary>
        private static PCDVersion Version(string name) =>
            new PCDVersion(name, "", $"C:\\{name}\\pcdlrn.exe", "probes", "programs", "subroutines", "settings", "");

        [Fact]
        public void SettingsStartAsDefaultsAndAreSavedAndLoadedAgain()
        {
            // On an empty folder the reader returns defaults and writes them to the settings file,
            // which the assertion at 59 checks.
            Settings settings = new XMLSettingsReader().GetSettings();
            Assert.Equal("en-US", settings.CultureInfoName);
            Assert.Equal(10000, settings.CurrentTimeoutPCDMIS);
            Assert.True(File.Exists(Settings.GetFilename()));

            settings.CultureInfoName = "de-DE";
            settings.IndexLastUsedRadiobutton = 2;
            Assert.True(new XMLSettingsWriter().SaveSettings(settings));

            // A new reader loads from disk, so the assertions check the saved file and not the
            // object in memory.
            Settings loaded = new XMLSettingsReader().GetSettings();
            Assert.Equal("de-DE", loaded.CultureInfoName);
            Assert.Equal(2, loaded.IndexLastUsedRadiobutton);
        }

        [Fact]
        public void VersionsAreWrittenAndReadBack()
        {
            // As at the program's start, the settings are read first: that lays the folder.
            var reader = new XMLVersionReader(new XMLSettingsReader());
            var versions = new PCDVersions { Version("2023.1"), Version("2024.2") };
            Assert.True(new XMLVersionWriter().SerializePcdmisVersionsToXMLFile(versions));

            Assert.Equal(new[] { "2023.1", "2024.2" }, reader.GetPcdmisVersions().Select(v => v.VersionsName));
            PCDVersion version = reader.GetPcdmisVersion("2024.2");
            Assert.Equal("C:\\2024.2\\pcdlrn.exe", version.InstallDir);
            Assert.Equal("programs", version.PPDir);
            // An unknown name gives null rather than an exception.
            Assert.Null(reader.GetPcdmisVersion("missing"));
        }

        [Fact]
        public void StandardVersionsFileIsReadOnlyWhenTheSettingAsksAndItExists()
        {
            string standardFile = Path.Combine(TestFolder.Root, "standard.verxml");
            Settings settings = new XMLSettingsReader().GetSettings();
            new PCDVersions { Version("standard") }.XMLSerialize(standardFile);
            new PCDVersions { Version("user") }.XMLSerialize(PCDVersions.GetFilename());

            settings.StandardVersionsFile = standardFile;
            settings.IsReadFromStandardVersionsFile = true;
            new XMLSettingsWriter().SaveSettings(settings);
            // The standard file is used when the flag is set and the file exists.
            Assert.Equal("standard", new XMLVersionReader(new XMLSettingsReader()).GetPcdmisVersions().Single().VersionsName);

            // With the flag still true but the file missing, the reader falls back to the user
            // file.
            settings.StandardVersionsFile = Path.Combine(TestFolder.Root, "missing.verxml");
            new XMLSettingsWriter().SaveSettings(settings);
            Assert.Equal("user", new XMLVersionReader(new XMLSettingsReader()).GetPcdmisVersions().Single().VersionsName);
        }

        [Fact]
        public void SelectedVersionIsTheLastUsedOrElseTheLast()
        {
            var versions = new PCDVersions { Version("a"), Version("b"), Version("c") };
            var reader = new XMLVersionReader(new XMLSettingsReader());
            var settings = new Settings { IndexLastUsedRadiobutton = 1 };
            // The index is zero-based, so 1 selects "b".
            Assert.Equal("b", reader.GetSelectedVersion(settings, versions).VersionsName);

            // Index 3 is past the three versions, so the last one, "c", is chosen and the setting
            // is corrected to 2.
            settings.IndexLastUsedRadiobutton = 3;
            Assert.Equal("c", reader.GetSelectedVersion(settings, versions).VersionsName);
            Assert.Equal(2, settings.IndexLastUsedRadiobutton);
        }

        [Fact]
        public void LogfileReceivesTraceOutputUntilClosed()
        {
            TextWriterTraceListener listener = null;
            var writer = new LogfileWriter(ref listener);
            Assert.NotNull(listener);
            Trace.WriteLine("a line for the log");
            // Closing flushes the stream before the file is read.
            Assert.True(writer.CloseOpenFileStream());
            // Removing the listener stops later Trace output from reaching the closed writer.
            Trace.Listeners.Remove(listener);

            string log = File.ReadAllText(Path.Combine(Path.Combine(TestFolder.Root, "ExampleVendor"), "Starter", "StarterLogfile.txt"));
            Assert.Contains("Logfile created", log);
            Assert.Contains("a line for the log", log);
        }
    }
}
