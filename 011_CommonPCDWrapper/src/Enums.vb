''' <summary>
''' Outcome of reading a part program's commands, left in the worker's DoWorkEventArgs.Result.
''' </summary>
Public Enum ENUM_MESSPROGRAMME_EINLESEN
    UNBEKANNT = 0
    OK = 1
    FEHLER = 2
End Enum

''' <summary>
''' How a tip's value was last changed: by hand, reset to nominal or computed from another tip.
''' </summary>
Public Enum ENUM_TIPCHANGE
    NONE = 0
    EDIT = 1
    RESET = 2
    CALC = 3
End Enum

''' <summary>
''' Where a probe stands in computing its shank tips.
''' </summary>
Public Enum ENUM_PROBE_CALCSHANKTIP_STATUS
    PROBE_UPDATE_NOT_DONE = 0
    PROBE_HAS_TIPS_TO_UPDATE = 1
    PROBE_UPDATE_DONE = 2
End Enum
