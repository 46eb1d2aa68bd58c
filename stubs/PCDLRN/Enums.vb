' Stand-in for the enumerations of PC-DMIS's automation library PCDLRN (only the members the
' callers name; the numbers are those the callers pass with CType where they pass one).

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

Public Enum OBTYPE
    AUTO_VECTOR_POINT
End Enum
