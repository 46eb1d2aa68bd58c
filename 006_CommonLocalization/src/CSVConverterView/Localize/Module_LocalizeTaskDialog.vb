' Fills a resource writer with the texts of two task dialogs for one language code: one about
' referenced RMEAS points and one about a PO point that already exists. Each method picks the
' branch for "de", "gb" or "cz" and adds a fixed set of keys named "<dialog>.<part>" through
' AddResource. Any other code adds nothing, so the resource set built from that writer simply
' lacks these keys. The two methods share no state and can be called in either order. Both must
' run before the writer is generated or closed, because ResXResourceWriter rejects resources added
' after that.
Imports System.Resources

Namespace CSVConverterView.Localize
Module Module_LocalizeTaskDialog

    ''' <summary>
    ''' Adds thirteen keys under the "TaskDialog_RMEAS." prefix, and the same thirteen names appear
    ''' in each of the three language branches, so a lookup by key finds a text whichever language
    ''' file was built. The writer is used only through AddResource and is never replaced, so
    ''' passing it ByRef does not change the caller's variable.
    ''' </summary>
    Public Sub Localize_RMEASTaskDialog(ByRef w As ResXResourceWriter, sLanguage As String)

        Select Case sLanguage
            Case "de"
                w.AddResource("TaskDialog_RMEAS.MainInstruction", "Referenzierte RMEAS Punkte")
                ' Content_1 and Content_2 are the two halves of one sentence: the German one ends
                ' after "von" and resumes at "referenziert". Whatever the dialog shows between
                ' them therefore sits inside the sentence, and a new translation must split at a
                ' matching point.
                w.AddResource("TaskDialog_RMEAS.Content_1", "Folgende PO-Punkte die von")
                w.AddResource("TaskDialog_RMEAS.Content_2", "referenziert werden wurden auch ins Messprogramm eingefügt")

                ' Judging by their texts, the keys with an extra suffix
                ' (Content_UnmarkedRMEASFeature, ExpandedInfo_RMEASFromGrid) cover a second
                ' situation of the same dialog: linked RMEAS elements that are not all marked.
                ' Every branch writes them alongside the unsuffixed keys.
                w.AddResource("TaskDialog_RMEAS.Content_UnmarkedRMEASFeature", "Diese Elemente sind als RMEAS Elemente miteinander verknüpft, aber nicht alle sind auch schon markiert")

                w.AddResource("TaskDialog_RMEAS.VerificationText", "Nicht mehr anzeigen")
                w.AddResource("TaskDialog_RMEAS.CommandButtons_Ok", "Ok")
                w.AddResource("TaskDialog_RMEAS.CommandButtons_Delete", "Alle hinzugefügten PO Punkte löschen")
                w.AddResource("TaskDialog_RMEAS.CommandButtons_MarkFeatures", "RMEAS Elemente nur markieren")
                w.AddResource("TaskDialog_RMEAS.CommandButtons_WriteFeatures", "Schreibe alle RMEAS Elemente")
                w.AddResource("TaskDialog_RMEAS.ShowDetails", "Zeige Details")
                w.AddResource("TaskDialog_RMEAS.HideDetails", "Verberge Details")

                w.AddResource("TaskDialog_RMEAS.ExpandedInfo", "Alle zum Messprogramm hinzugefügten PO Punkte können jetzt wieder gelöscht werden.")

                w.AddResource("TaskDialog_RMEAS.ExpandedInfo_RMEASFromGrid", "Alle zur Messung benötigten RMEAS Elemente können entweder nur markiert oder direkt ins Messprogramm geschrieben werden.")

            ' The English branch uses the code "gb", and the match must be exact. A caller passing
            ' another spelling for English gets no keys from this method.
            Case "gb"
                w.AddResource("TaskDialog_RMEAS.MainInstruction", "Referenced RMEAS Points")
                w.AddResource("TaskDialog_RMEAS.Content_1", "These PO-Punkte that are referenced by")
                w.AddResource("TaskDialog_RMEAS.Content_2", "were also added to the part program")

                w.AddResource("TaskDialog_RMEAS.Content_UnmarkedRMEASFeature", "These features are linked as RMEAS features but not all of it are marked for writing")

                w.AddResource("TaskDialog_RMEAS.VerificationText", "Do not show me again")
                w.AddResource("TaskDialog_RMEAS.CommandButtons_Ok", "Ok")
                w.AddResource("TaskDialog_RMEAS.CommandButtons_Delete", "Remove all added PO points")
                w.AddResource("TaskDialog_RMEAS.CommandButtons_MarkFeatures", "Only mark RMEAS features")
                w.AddResource("TaskDialog_RMEAS.CommandButtons_WriteFeatures", "Write all RMEAS features")
                w.AddResource("TaskDialog_RMEAS.ShowDetails", "Show details")
                w.AddResource("TaskDialog_RMEAS.HideDetails", "Hide details")

                w.AddResource("TaskDialog_RMEAS.ExpandedInfo", "All PO points that were added to the part program can now get removed again.")

                w.AddResource("TaskDialog_RMEAS.ExpandedInfo_RMEASFromGrid", "All requested RMEAS features for the measurement can either only get marked or get written to the part program.")

            Case "cz"
                w.AddResource("TaskDialog_RMEAS.MainInstruction", "Odkazované body RMEAS")
                w.AddResource("TaskDialog_RMEAS.Content_1", "Tyto PO-body, na které se odkazuje")
                w.AddResource("TaskDialog_RMEAS.Content_2", "byly také přidány do dílčího programu")

                w.AddResource("TaskDialog_RMEAS.Content_UnmarkedRMEASFeature", "Tyto funkce jsou propojeny jako funkce RMEAS, ale nejsou všechny označeny pro zápis")

                w.AddResource("TaskDialog_RMEAS.VerificationText", "Již nezobrazovat")
                w.AddResource("TaskDialog_RMEAS.CommandButtons_Ok", "Ok")
                w.AddResource("TaskDialog_RMEAS.CommandButtons_Delete", "Odebrat všechny přidané PO body")
                w.AddResource("TaskDialog_RMEAS.CommandButtons_MarkFeatures", "Označit pouze prvky RMEAS")
                w.AddResource("TaskDialog_RMEAS.CommandButtons_WriteFeatures", "Zapsat všechny prvky RMEAS")
                w.AddResource("TaskDialog_RMEAS.ShowDetails", "Zobrazit detaily")
                w.AddResource("TaskDialog_RMEAS.HideDetails", "Skrýt detaily")
                w.AddResource("TaskDialog_RMEAS.ExpandedInfo", "Všechny PO body, které byly přidány do měřicího programu, se nyní mohou znovu odstranit.")

                w.AddResource("TaskDialog_RMEAS.ExpandedInfo_RMEASFromGrid", "Všechny požadované prvky RMEAS pro měření mohou být buď označeny nebo zapsány do programu součásti.")
            ' Any code other than the three literals, including an empty string, matches nothing
            ' here, so the method returns without adding keys and without raising an error.
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Adds four keys under "TaskDialog_FeatureAlreadsExists.", in every known language. The prefix
    ''' is spelled as it stands, and the code that reads these texts must use exactly the same
    ''' spelling. Content_1 and Content_2 again form one sentence split in two, e.g. "The PO-Point"
    ''' … "is already present in this attached or opened measurement routine".
    ''' </summary>
    Public Sub Localize_FeatureAlreadsExistsTaskDialog(ByRef w As ResXResourceWriter, sLanguage As String)

        Select Case sLanguage
            Case "de"
                w.AddResource("TaskDialog_FeatureAlreadsExists.MainInstruction", "Element schon vorhanden")
                w.AddResource("TaskDialog_FeatureAlreadsExists.Content_1", "Der PO-Punkt")
                w.AddResource("TaskDialog_FeatureAlreadsExists.Content_2", "ist bereits in diesem angehängten oder geöffneten Messprogramm vorhanden")


                w.AddResource("TaskDialog_FeatureAlreadsExists.CommandButtons_Delete", "Den PO-Punkt löschen")

            Case "gb"
                w.AddResource("TaskDialog_FeatureAlreadsExists.MainInstruction", "Feature exists already")
                w.AddResource("TaskDialog_FeatureAlreadsExists.Content_1", "The PO-Point")
                w.AddResource("TaskDialog_FeatureAlreadsExists.Content_2", "is already present in this attached or opened measurement routine")

                w.AddResource("TaskDialog_FeatureAlreadsExists.CommandButtons_Delete", "Remove the PO point")
            Case "cz"
                w.AddResource("TaskDialog_FeatureAlreadsExists.MainInstruction", "Prvek již existuje")
                w.AddResource("TaskDialog_FeatureAlreadsExists.Content_1", "PO-bod")
                w.AddResource("TaskDialog_FeatureAlreadsExists.Content_2", "již existuje v tomto připojeném nebo otevřeném programu")

                w.AddResource("TaskDialog_FeatureAlreadsExists.CommandButtons_Delete", "Odstranit PO-bod")
            ' Unknown codes fall through to this empty branch and leave the writer unchanged.
            Case Else

        End Select
    End Sub

End Module
End Namespace
