/*
 * Makes sure a PC-DMIS user-settings JSON file holds four setting blocks, then writes three
 * directory paths of the selected version into the settings. The constructor reads the file as
 * text lines and finds each block by a line that contains its quoted search key. It splices any
 * missing block in before the file's last line, and it replaces the file through a temporary copy
 * only when something was added. It then calls SchreibeAlleDreiPfadeInDieEinstellungen, which
 * writes the part-program, probe and subroutine directories through the settings handler of
 * PCDInfo and reads each one back to confirm it. Errors are reported in message boxes instead of
 * being thrown to the caller.
 */
using Common.PCDInfo;
using Starter.Common;
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Windows.Forms;

namespace StarterDataAccess.PcdmisRegistryJson
{
    /// <summary>
    /// All work happens in the constructor, so creating an instance is what updates the file and
    /// the settings; afterwards the properties only hold the two constructor arguments.
    /// </summary>
    public class ClsSchreibeStarterPfade
    {
        #region "    + Members   "

        /// <summary>
        /// Order matters: the JSON repair runs before the path writing. An exception in the repair
        /// part, such as a search key found on more than one line, jumps to the catch and skips the
        /// path writing entirely. If the JSON file does not exist, the repair is skipped and only
        /// the paths are written.
        /// </summary>
        public ClsSchreibeStarterPfade(ClsPCDInfo _PCDInfo, PCDVersion _SelectedPCDVersion)
        {
            const string ClassName = "ClsSchreibeStarterPfade";

            string Methodenname = string.Format("{0} - {1}", ClassName, "Sub New()");

            try
            {
                // Both values are stored first because the later steps read them through the
                // PCDInfo and SelectedPCDVersion properties, not through the parameters.
                PCDInfo = _PCDInfo;
                SelectedPCDVersion = _SelectedPCDVersion;


                //--- Alte JSON-Datei angedocken '#1011823' ---
                var fileContentsAsList = new List<string>();
                var fileInfo = new FileInfo(PCDInfo.PcdUserSettingsJSONFile);

                if (fileInfo != null && fileInfo.Exists)
                {
                    //Alte JSON-Datei einlesen
                    using (StreamReader sr = new StreamReader(fileInfo.FullName))
                    {
                        // Peek returns -1 at the end of the stream, so every line of the file,
                        // blank ones included, becomes one list entry in file order; the index
                        // arithmetic below relies on this line-by-line layout.
                        while (sr.Peek() != -1)
                        {
                            fileContentsAsList.Add(sr.ReadLine());
                        }
                    }

                    //Prüfen ob die JSON-Datei einen SearchKey enthält
                    string searchKeyStr_DefaultEnvironment = SearchKeyDictionary["EnvironmentDefaultEnvironment"];
                    // The dictionary values carry their own double quotes, so a match needs the
                    // exact quoted token. "\"OptionDefaultPartProgram\"" is found on the SearchKey
                    // line but not on the Entry line, which holds "\"DefaultPartProgram\"". That
                    // keeps one matching line per block.
                    string searchKeyStr_DefaultPartProgram = SearchKeyDictionary["DefaultPartProgram"];
                    string searchKeyStr_LoadProbeUserSearchDirectory = SearchKeyDictionary["LoadProbeUserSearchDirectory"];
                    string searchKeyStr_SubroutineUserSearchDirectory = SearchKeyDictionary["SubroutineUserSearchDirectory"];

                    // SingleOrDefault yields null when no line contains the key, which marks the
                    // block as missing. If two or more lines contain it, it throws
                    // InvalidOperationException and the constructor's catch shows the message, so
                    // the file is left untouched and no paths are written.
                    string searchKeyDefaultEnvironment = fileContentsAsList.Where(x => x.Contains(searchKeyStr_DefaultEnvironment))
                        .SingleOrDefault();

                    string searchKeyDefaultPartProgram = fileContentsAsList.Where(x => x.Contains(searchKeyStr_DefaultPartProgram))
                        .SingleOrDefault();

                    string searchKeyLoadProbeUserSearchDirectory = fileContentsAsList.Where(x => x.Contains(searchKeyStr_LoadProbeUserSearchDirectory))
                        .SingleOrDefault();

                    string searchKeySubroutineUserSearchDirectory = fileContentsAsList.Where(x => x.Contains(searchKeyStr_SubroutineUserSearchDirectory))
                        .SingleOrDefault();

                    //Neuen JSON-Absatz für SearchKey anhängen
                    bool fileContentsHasChanged = false;

                    // Worked example for a file read as "[", "  {", "  }", "]" (Count 4): index 2,
                    // "  }", becomes "  },", and the block is inserted at index 3, ahead of "]".
                    // Afterwards the last line is still "]" and the line before it is the new
                    // block's closing "  }", so the next missing block chains the same way. A file
                    // with fewer than two lines makes the index negative and throws into the
                    // catch.
                    if (searchKeyDefaultEnvironment == null)
                    {
                        //',' anhängen - an [- 2] schreiben wg. der letzten leeren Zeile
                        fileContentsAsList[fileContentsAsList.Count - 2] =
                            fileContentsAsList[fileContentsAsList.Count - 2] + ",";

                        //Neuen JSON-Absatz anhängen an [- letzte leere Zeile der JSON-Datei]
                        fileContentsAsList.InsertRange((fileContentsAsList.Count - 1),
                            EnvironmentDefaultEnvironmentLines);

                        fileContentsHasChanged = true;
                    }

                    // Each check works on the list as the previous one left it, so missing blocks
                    // are appended in this fixed order: environment, part program, probe
                    // directory, subroutine directory.
                    if (searchKeyDefaultPartProgram == null)
                    {
                        //',' anhängen - an [- 2] schreiben wg. der letzten leeren Zeile
                        fileContentsAsList[fileContentsAsList.Count - 2] =
                            fileContentsAsList[fileContentsAsList.Count - 2] + ",";

                        //Neuen JSON-Absatz anhängen an [- letzte leere Zeile der JSON-Datei]
                        fileContentsAsList.InsertRange((fileContentsAsList.Count - 1),
                            OptionDefaultPartProgramLines);

                        fileContentsHasChanged = true;
                    }

                    if (searchKeyLoadProbeUserSearchDirectory == null)
                    {
                        //',' anhängen - an [- 2] schreiben wg. der letzten leeren Zeile
                        fileContentsAsList[fileContentsAsList.Count - 2] =
                            fileContentsAsList[fileContentsAsList.Count - 2] + ",";

                        //Neuen JSON-Absatz anhängen an [- letzte leere Zeile der JSON-Datei]
                        fileContentsAsList.InsertRange((fileContentsAsList.Count - 1),
                            OptionLoadProbeUserSearchDirectoryLines);

                        fileContentsHasChanged = true;
                    }

                    if (searchKeySubroutineUserSearchDirectory == null)
                    {
                        //',' anhängen - an [- 2] schreiben wg. der letzten leeren Zeile
                        fileContentsAsList[fileContentsAsList.Count - 2] =
                            fileContentsAsList[fileContentsAsList.Count - 2] + ",";

                        //Neuen JSON-Absatz anhängen an [- letzte leere Zeile der JSON-Datei]
                        fileContentsAsList.InsertRange((fileContentsAsList.Count - 1),
                            OptionSubroutineUserSearchDirectoryLines);

                        fileContentsHasChanged = true;
                    }

                    //Schreibe alte JSON mit dem neuen Absatz in eine neue JSON-Datei
                    var outFilePath = PCDInfo.PcdUserSettingsJSONFile + "_tmp.json";

                    // The temporary file sits next to the settings file; its name is the full
                    // settings path with "_tmp.json" appended.
                    var fileInfoTmp = new FileInfo(outFilePath);

                    // Deleting a leftover temporary file first matters because the writer below
                    // opens in append mode; without the delete, old content would stay in front of
                    // the new lines.
                    if (fileInfoTmp.Exists)
                    {
                        fileInfoTmp.Delete();
                    }

                    // When all four keys were found, the settings file is not rewritten at all.
                    if (fileContentsHasChanged)
                    {
                        // --- Datei schreiben ---
                        using (StreamWriter writer = new StreamWriter(outFilePath, true))
                        {
                            // WriteLine ends every line with the writer's newline, including the
                            // last one, so the rewritten file ends with a line break whatever the
                            // original ended with.
                            foreach (var item in fileContentsAsList)
                            {
                                writer.WriteLine(item);
                            }
                        }

                        //Überschreibe alte JSON-Datei
                        Microsoft.VisualBasic.FileSystem.FileCopy(outFilePath, PCDInfo.PcdUserSettingsJSONFile);

                        // The copy over the settings file happens before this delete. If the copy
                        // throws, the temporary file stays behind and is removed by the pre-delete
                        // on the next run.
                        fileInfoTmp.Delete();
                    }
                }

                // Runs whether or not the JSON file exists. Its boolean result is not used here,
                // since the method reports its own errors.
                SchreibeAlleDreiPfadeInDieEinstellungen();
            }
            catch (Exception ex)
            {
                // Methodenname combines the class name and the constructor label, so the message
                // box title shows where the error came from.
                MessageBox.Show(ex.Message, Methodenname, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
        }

        #endregion

        #region "    + Members   "

        public ClsPCDInfo PCDInfo
        {
            get => _PCDInfo;
            set => _PCDInfo = value;
        }

        public PCDVersion SelectedPCDVersion
        {
            get => _SelectedPCDVersion;
            set => _SelectedPCDVersion = value;
        }

        /// <summary>
        /// Each access builds a new list, so InsertRange always receives a fresh copy. The block is
        /// one JSON object with two-space indentation to fit the splice logic, and its closing "
        /// }" has no trailing comma; a comma is added only when another block follows it. Unlike
        /// the other three blocks, its first default value is "Offline".
        /// </summary>
        private List<string> EnvironmentDefaultEnvironmentLines
        {
            get
            {
                var rv = new List<string>()
                {
                    "  {",
                    "    \"Section\": \"Environment\",",
                    "    \"Entry\": \"DefaultEnvironment\",",
                    "    \"SearchKey\": \"EnvironmentDefaultEnvironment\",",
                    "    \"GuidEntry\": \"B4387CB4-8DAD-4F2D-922C-68153D5D7E45\",",
                    "    \"Description\": \"\",",
                    "    \"DisplayValue\": null,",
                    "    \"DataType\": \"String\",",
                    "    \"AccessLevel\": \"User\",",
                    "    \"Group\": \"User\",",
                    "    \"IsEnabled\": true,",
                    "    \"Units\": null,",
                    "    \"OriginalValue\": \"\",",
                    "    \"MaxAllowedValue\": null,",
                    "    \"MinAllowedValue\": null,",
                    "    \"DefaultValues\": [",
                    "      \"Offline\",",
                    "      \"\",",
                    "      \"\",",
                    "      \"\",",
                    "      \"\"",
                    "    ]",
                    "  }",
                };

                return rv;
            }
        }

        /// <summary>
        /// Same layout as the environment block, with Section "Option" and all five default values
        /// empty; the constructor's lookup matches its SearchKey line.
        /// </summary>
        private List<string> OptionDefaultPartProgramLines
        {
            get
            {
                // Blockformat
                //   {
                //    "Section": "Option",
                //    "Entry": "DefaultPartProgram",
                //    "SearchKey": "OptionDefaultPartProgram",
                //    "GuidEntry": "3FAB8F54-6456-4654-AC72-C5CD71B9A477",
                //    "Description": "",
                //    "DisplayValue": null,
                //    "DataType": "String",
                //    "AccessLevel": "User",
                //    "Group": "User",
                //    "IsEnabled": true,
                //    "Units": null,
                //    "OriginalValue": "",
                //    "MaxAllowedValue": null,
                //    "MinAllowedValue": null,
                //    "DefaultValues": [
                //      "",
                //      "",
                //      "",
                //      "",
                //      ""
                //     ]
                //   }
                var rv = new List<string>()
                {
                    "  {",
                    "    \"Section\": \"Option\",",
                    "    \"Entry\": \"DefaultPartProgram\",",
                    "    \"SearchKey\": \"OptionDefaultPartProgram\",",
                    "    \"GuidEntry\": \"3FAB8F54-6456-4654-AC72-C5CD71B9A477\",",
                    "    \"Description\": \"\",",
                    "    \"DisplayValue\": null,",
                    "    \"DataType\": \"String\",",
                    "    \"AccessLevel\": \"User\",",
                    "    \"Group\": \"User\",",
                    "    \"IsEnabled\": true,",
                    "    \"Units\": null,",
                    "    \"OriginalValue\": \"\",",
                    "    \"MaxAllowedValue\": null,",
                    "    \"MinAllowedValue\": null,",
                    "    \"DefaultValues\": [",
                    "      \"\",",
                    "      \"\",",
                    "      \"\",",
                    "      \"\",",
                    "      \"\"",
                    "    ]",
                    "  }",
                };
                return rv;
            }
        }

        /// <summary>
        /// Probe-directory block, inserted when no line holds the quoted
        /// OptionLoadProbeUserSearchDirectory key. The block always names section Option, even
        /// where the writing method uses a different section for this setting.
        /// </summary>
        private List<string> OptionLoadProbeUserSearchDirectoryLines
        {
            get
            {
                // Blockformat
                //   {
                //    "Section": "Option",
                //    "Entry": "LoadProbeUserSearchDirectory",
                //    "SearchKey": "OptionLoadProbeUserSearchDirectory",
                //    "GuidEntry": "60809223-179F-4A3E-B9B4-E111FEDE499F",
                //    "Description": "",
                //    "DisplayValue": null,
                //    "DataType": "String",
                //    "AccessLevel": "User",
                //    "Group": "User",
                //    "IsEnabled": true,
                //    "Units": null,
                //    "OriginalValue": "",
                //    "MaxAllowedValue": null,
                //    "MinAllowedValue": null,
                //    "DefaultValues": [
                //      "",
                //      "",
                //      "",
                //      "",
                //      ""
                //     ]
                //   }
                var rv = new List<string>()
                {
                    "  {",
                    "    \"Section\": \"Option\",",
                    "    \"Entry\": \"LoadProbeUserSearchDirectory\",",
                    "    \"SearchKey\": \"OptionLoadProbeUserSearchDirectory\",",
                    "    \"GuidEntry\": \"60809223-179F-4A3E-B9B4-E111FEDE499F\",",
                    "    \"Description\": \"\",",
                    "    \"DisplayValue\": null,",
                    "    \"DataType\": \"String\",",
                    "    \"AccessLevel\": \"User\",",
                    "    \"Group\": \"User\",",
                    "    \"IsEnabled\": true,",
                    "    \"Units\": null,",
                    "    \"OriginalValue\": \"\",",
                    "    \"MaxAllowedValue\": null,",
                    "    \"MinAllowedValue\": null,",
                    "    \"DefaultValues\": [",
                    "      \"\",",
                    "      \"\",",
                    "      \"\",",
                    "      \"\",",
                    "      \"\"",
                    "    ]",
                    "  }",
                };
                return rv;
            }
        }

        /// <summary>
        /// Subroutine-directory block, the last one the constructor may append, so when it is added
        /// its closing "  }" ends up directly before the file's final line.
        /// </summary>
        private List<string> OptionSubroutineUserSearchDirectoryLines
        {
            get
            {
                // Blockformat
                //   {
                //    "Section": "Option",
                //    "Entry": "SubroutineUserSearchDirectory",
                //    "SearchKey": "OptionSubroutineUserSearchDirectory",
                //    "GuidEntry": "A1A4DF43-1A0A-4975-8988-7F911B776C3A",
                //    "Description": "",
                //    "DisplayValue": null,
                //    "DataType": "String",
                //    "AccessLevel": "User",
                //    "Group": "User",
                //    "IsEnabled": true,
                //    "Units": null,
                //    "OriginalValue": "",
                //    "MaxAllowedValue": null,
                //    "MinAllowedValue": null,
                //    "DefaultValues": [
                //      "",
                //      "",
                //      "",
                //      "",
                //      ""
                //     ]
                //   }
                var rv = new List<string>()
                {
                    "  {",
                    "    \"Section\": \"Option\",",
                    "    \"Entry\": \"SubroutineUserSearchDirectory\",",
                    "    \"SearchKey\": \"OptionSubroutineUserSearchDirectory\",",
                    "    \"GuidEntry\": \"A1A4DF43-1A0A-4975-8988-7F911B776C3A\",",
                    "    \"Description\": \"\",",
                    "    \"DisplayValue\": null,",
                    "    \"DataType\": \"String\",",
                    "    \"AccessLevel\": \"User\",",
                    "    \"Group\": \"User\",",
                    "    \"IsEnabled\": true,",
                    "    \"Units\": null, ",
                    "    \"OriginalValue\": \"\",",
                    "    \"MaxAllowedValue\": null,",
                    "    \"MinAllowedValue\": null,",
                    "    \"DefaultValues\": [",
                    "      \"\",",
                    "      \"\",",
                    "      \"\",",
                    "      \"\",",
                    "      \"\"",
                    "    ]",
                    "  }"
                };

                return rv;
            }
        }

        #endregion

        private const string ConstClassName = "ClsSchreibeStarterPfade";

        /// <summary>
        /// Keys are short setting names and values are the quoted SearchKey strings looked up in
        /// the file. The first three keys match the Entry names written by
        /// SchreibeAlleDreiPfadeInDieEinstellungen, but that method passes its own keys to the
        /// settings handler and does not read this dictionary.
        /// </summary>
        private readonly Dictionary<string, string> SearchKeyDictionary = new Dictionary<string, string>()
        {
            {"DefaultPartProgram",             "\"OptionDefaultPartProgram\"" },
            {"LoadProbeUserSearchDirectory", "\"OptionLoadProbeUserSearchDirectory\"" },
            {"SubroutineUserSearchDirectory", "\"OptionSubroutineUserSearchDirectory\"" },
            {"EnvironmentDefaultEnvironment", "\"EnvironmentDefaultEnvironment\"" },
        };

        ClsPCDInfo _PCDInfo;

        PCDVersion _SelectedPCDVersion;

        /// <summary>
        /// Returns true when the loop finishes, even if some keys were skipped because they could
        /// not be read. It returns false only when a write, a read-back or a comparison fails, or
        /// another exception occurs. Such a failure stops the loop at that key, so later keys are
        /// not written and the skipped-keys message is not shown.
        /// </summary>
        private bool SchreibeAlleDreiPfadeInDieEinstellungen()
        {
            const string ClassName = "ClsSchreibeStarterPfade";

            string Methodenname = string.Format("{0} - {1}", ClassName, "SchreibeAlleDreiPfadeInDieEinstellungen");

            bool rv = false;

            try
            {
                // The values come straight from SelectedPCDVersion; null or empty ones are skipped
                // below, which leaves that setting unchanged.
                var keyTupelToWrite = new Dictionary<string, string>()
                {
                        {"DefaultPartProgram", SelectedPCDVersion.PPDir },
                        {"LoadProbeUserSearchDirectory", SelectedPCDVersion.ProbeDir },
                        {"SubroutineUserSearchDirectory", SelectedPCDVersion.SubProgDir }
                };

                // Schreibe die drei Pfade direkt in den Windows-Benutzer-Settings
                ClsSettingsHandlerWrapped ssh = PCDInfo.WSettingsHandler;

                var ls_NichtGeschriebeneSchluessel = new Dictionary<string, string>();

                // Alle drei Pfade schreiben dann in die PCDMIS-Settings, Windows-User-Settings
                foreach (var item in keyTupelToWrite)
                {
                    string wMethodenname = string.Format("{0} - {1}", item.Key, item.Value);

                    // By default all three keys live in section "Option" under root index 1.
                    string section = "Option";
                    var rootKeyIndex = 1;

                    //Änderung ab PCDMIS 2025 --> LoadProbeUserSearchDirectory ist dort unter USER_Option zu finden
                    if (string.Equals(item.Key, "LoadProbeUserSearchDirectory") &&
                        PCDInfo.PcdFileVersionInfo.FileMajorPart >= 2025)
                    {
                        // Example: with a PC-DMIS file major version of 2025 or higher,
                        // LoadProbeUserSearchDirectory is read and written under "USER_Option" at
                        // root index 2, while DefaultPartProgram and SubroutineUserSearchDirectory
                        // stay under "Option" at index 1. With version 2024, all three keys use
                        // Option.
                        section = "USER_Option";
                        rootKeyIndex = 2;
                    }

                    if (!string.IsNullOrEmpty(item.Value))
                    {
                        var retStr = string.Empty;

                        //Prüfe das der Eintrag schon vorhanden ist und keine Exception ausgelöst wird
                        if (!ssh.GetValue(rootKeyIndex, section, item.Key, ref retStr))
                        {
                            // A key that cannot be read first is not written at all. It is
                            // collected for the summary message and the loop moves on, so one
                            // unreadable key does not stop the others.
                            ls_NichtGeschriebeneSchluessel.Add(item.Key, item.Value);

                            Trace.WriteLine(string.Format("Can't access this registry key -> {0}", wMethodenname));

                            continue;
                        }

                        // A failed write throws with "key - value" as the message, which the catch
                        // shows in a message box.
                        if (!PCDInfo.WSettingsHandler.SetValue(rootKeyIndex, section, item.Key, item.Value))
                            throw new Exception(wMethodenname);

                        // Nach jedem Schreibvorgang auch die Eigenschaft auslesen und prüfen ob die gesetzte Eigenschaft
                        // dem erwarteten Wert entspricht. Im obigen Schreibvorgang wird nur ein Boolescher Wert als Ergebnis
                        // zurückgegeben, ob das Schreiben selbst verlief.

                        string retString = string.Empty;
                        if (!PCDInfo.WSettingsHandler.GetValue(rootKeyIndex, section, item.Key, ref retString))
                            throw new Exception(wMethodenname);

                        // string.Equals compares ordinally and case-sensitively, so a value that
                        // comes back with different casing or any other change counts as a failure
                        // and raises the "Compare" error.
                        if (!string.Equals(retString, item.Value))
                            throw new Exception($"{wMethodenname} Compare");

                        Trace.WriteLine(string.Format("{0} was written successfully to JSON file", wMethodenname));
                    }
                }

                // This message appears only when the loop ran to its end without an exception.
                if (ls_NichtGeschriebeneSchluessel.Count > 0)
                {
                    string errMsg = $"Can't access these registry keys:" + Environment.NewLine + Environment.NewLine;

                    // The plural header is built first and replaced when exactly one key is
                    // listed; the closing hint below switches wording the same way.
                    if(ls_NichtGeschriebeneSchluessel.Count == 1)
                    {
                        errMsg = $"Can't access this registry key:" + Environment.NewLine + Environment.NewLine;
                    }

                    // Each skipped key gets its own line; the values that would have been written
                    // are not listed.
                    foreach (var item in ls_NichtGeschriebeneSchluessel)
                    {
                        errMsg += $"{item.Key}" + Environment.NewLine;
                    }

                    if (ls_NichtGeschriebeneSchluessel.Count == 1)
                    {
                        errMsg += $"{Environment.NewLine}Please initialize the key once from the PC-DMIS{Environment.NewLine}'Search Path' dialog.";
                    }
                    else
                    {
                        errMsg += $"{Environment.NewLine}Please initialize the keys once from the PC-DMIS{Environment.NewLine}'Search Path' dialog.";
                    }

                    // Zeige Meldung an Benutzer aus z.B. Menu 'Change'
                    MessageBox.Show(errMsg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                }

                // Reached even after the skipped-keys message, so true means that no write failed,
                // not that every key was written.
                rv = true;
            }
            catch (Exception ex)
            {
                // Shows only the first failing key, then the method returns false.
                MessageBox.Show(ex.Message, Methodenname, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }

            return rv;
        }
    }
}
