' Stand-in for the enumerations of PC-DMIS's automation library PCDLRN (only the members the
' callers name; the numbers are those the callers pass with CType where they pass one). An
' enumeration that the callers only name as a type has one member, Unset, since VB needs one.

Public Enum ENUM_AXIS_TYPE
    ZPLUS = 0
    XPLUS = 1
    YPLUS = 2
    ZMINUS = 3
    XMINUS = 4
    YMINUS = 5
End Enum

Public Enum ENUM_PLANE_TYPE
    EPT_UNDEF
End Enum

Public Enum ENUM_FIELD_TYPES
    efBorderOutput
    FIELD_DATA
End Enum

''' <summary>
''' XYZ moves and turns a point, IJK only turns a vector.
''' </summary>
Public Enum ENUM_TRANSFORMATION_TYPES
    TRANSFORM_XYZ = 0
    TRANSFORM_IJK = 1
End Enum

Public Enum FDATA_TYPES
    FDATA_POINT = 0
    FDATA_VECTOR = 1
End Enum

Public Enum FDATA_DATASET
    FDATA_NOMINAL = 2
End Enum

Public Enum FDATA_COORDSYS
    FDATA_OMPLANE
End Enum

Public Enum FVECTOR_TYPES
    FVECTOR_VECTOR
End Enum

Public Enum FPOINT_TYPES
    FPOINT_CENTROID
End Enum

''' <summary>
''' POLEADG and POLEADGEND open and close a group of commands.
''' </summary>
Public Enum OBTYPE
    AUTO_VECTOR_POINT
    POLEADG
    POLEADGEND
    POWORKP
    LABEL
    LOAD_PROBE = 61
End Enum

Public Enum ENUM_FEATURE_TYPES
    Unset
End Enum

Public Enum ENUM_PCD_COMMENT_TYPES
    Unset
End Enum

Public Enum ENUM_TIPTYPES
    Unset
End Enum

Public Enum UNITTYPE
    Unset
End Enum

Public Enum GDTTYPE
    Unset
End Enum

Public Enum OpenRoutineStatus
    Unset
End Enum

Public Enum ENUM_CAD_COLLECTIONS
    Unset
End Enum

Public Enum EDGE_MEASURE_TYPES
    Unset
End Enum

Public Enum HIGH_POINT_SEARCH_MODES
    Unset
End Enum

Public Enum ENUM_ALIGN_WORKPLANE
    Unset
End Enum

Public Enum ENUM_GENERIC_TYPES
    Unset
End Enum

Public Enum ENUM_GENERIC_DISPLAY
    Unset
End Enum

Public Enum ENUM_GENERIC_ALIGN
    Unset
End Enum

Public Enum ENUM_FILTER_TYPES
    Unset
End Enum

Public Enum ENUM_FEATREF_TYPES
    Unset
End Enum

Public Enum ENUM_BEST_FIT_MATH_TYPES
    Unset
End Enum

Public Enum ENUM_VISION_TARGET_TYPE
    Unset
End Enum

Public Enum FHITDATA_TYPES
    Unset
End Enum

Public Enum EVALUATION_TYPES
    Unset
End Enum
