''' <summary>
''' User control code-behind; all of its behaviour lives in markup.
''' </summary>
Class UcPCDVersionOpenFolders

End Class
