''' <summary>
''' Named integer codes for CSV file formats, companies, languages, operations, read modes,
''' auto-move settings and command insertion points.
''' </summary>
Public Enum ENUM_CSVFILE_TYPE
    ''' <summary>
    ''' As value 0, UNKOWN is what an unassigned ENUM_CSVFILE_TYPE variable holds.
    ''' </summary>
    UNKOWN = 0
    BMWIPP_MEASURED = 1
    DCA3 = 2
    FORD_DCA3_PLUS_PART = 3
    FORD_DCA3_PLUS_ASSEMBLY = 4
    FORD_DCA3_PLUS_PART_MEASURING_DATA = 5
    FORD_DCA3_PLUS_ASSEMBLY_MEASURING_DATA = 6
    CEER_FORMAT = 7                         'CeerFormat
    VWG_MTA = 8
End Enum
Public Enum ENUM_COMPANIES
    AUDI = 0
    FORD = 1
    SKODA = 2
    VW = 3
    DAIMLER = 4
    GM = 5
    BMW = 6
    GENERIC = 7
End Enum
Public Enum ENUM_LANGUAGE
    ENGLISH = 0
    GERMAN = 1
    CZECH = 2
End Enum
Public Enum ENUM_OPERATION
    REPLACE_PO = 0
    REPLACE_PO_MARKED_ONLY = 1
    REPLACE_PO_SELECTED_ONLY = 2
    REPLACE_PO_EINSTELLPUNKTE = 3
    IMPORT_CSV = 4
    IMPORT_CSV_FROMCOMMENT = 5
    IMPORT_CSV_MEASURED = 6
    IMPORT_IPPDMS = 7
    IMPORT_IPPDMS_FROMCOMMENT = 8
    IMPORT_CSV_IMBEDDED = 9
    WRITE_PCDCOMMANDS = 10
    WRITE_PO_ALIGNMENT = 11
    VERIFY_ALL = 12
    COMPARE_CSV = 13
    COMPARE_CSV_BMWIPP_TWOEXTERNALFILES = 14
    COMPARE_CSV_BMWIPP_INTERNALWITHEXTERNALFILE = 15
    MAPPEN_IPPDMS_FROMCOMMENT = 16
    MAPPEN_CSV_FROMCOMMENT = 17
    ''' <summary>
    ''' NOT_DEFINED is 18, not 0, so an unassigned ENUM_OPERATION equals REPLACE_PO.
    ''' </summary>
    NOT_DEFINED = 18
    COLLECT_RMEASFEATURES = 19
End Enum
Public Enum ENUM_EINLESEMODUSVWMP
    ''' <summary>
    ''' Value 0 makes NOT_DEFINED the default of an unassigned variable.
    ''' </summary>
    NOT_DEFINED = 0
    CM_VERIFY = 1
    CSV_EXPORT = 2
End Enum
Public Enum ENUM_AUTOMOVE
    NO = 0
    BOTH = 1
    BEFORE = 2
    AFTER = 3
    ' A feature's auto-move toggle less one: moves before and after, before only, after only.
    TwoPoint = BOTH
    OnePoint = BEFORE
    OnePointWithRetractOnly = AFTER
    ' The avoidance move of a fixture feature (ESF): the default one or along X, Y or Z.
    AUTOMOV_DEFAULT = 4
    AUTOMOV_AUTO_X = 5
    AUTOMOV_AUTO_Y = 6
    AUTOMOV_AUTO_Z = 7
End Enum
Public Enum ENUM_INSERT_COMMAND_AT
    ''' <summary>
    ''' An unassigned variable means LABEL, since NO is 1.
    ''' </summary>
    LABEL = 0
    NO = 1
    END_OF_PROGRAM = 2
    CURRENT_CURSOR_POSITION = 3
End Enum
