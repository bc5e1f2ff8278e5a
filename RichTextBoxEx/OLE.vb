#Region "OLE Implementations"
''' <summary>
''' Specifies the flags that define the status of an embedded object.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False), Flags()> Public Enum REOOBJECTFLAGS
  ''' <summary>
  ''' With no bits set, HasFlag(REO_NULL) is always True, so test zero by equality.
  ''' </summary>
  REO_NULL = 0
  ' The object's status flags.
  REO_READWRITEMASK = &H3F
  ''' <summary>
  ''' These six bits together make up REO_READWRITEMASK (&amp;H3F); the operational state flags
  ''' below lie outside it.
  ''' </summary>
  REO_DONTNEEDPALETTE = &H20
  REO_BLANK = &H10
  REO_DYNAMICSIZE = &H8
  REO_INVERTEDSELECT = &H4
  REO_BELOWBASELINE = &H2
  REO_RESIZABLE = &H1
  ' The current operational state of the object.
  REO_STATIC = &H40000000
  REO_SELECTED = &H8000000
  REO_OPEN = &H4000000
  REO_INPLACEACTIVE = &H2000000
  REO_HILITED = &H1000000
  REO_LINKAVAILABLE = &H800000
  REO_GETMETAFILE = &H400000
End Enum

''' <summary>
''' Defines the ActiveX storage medium.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Public Structure STGMEDIUM
  ''' <summary>
  ''' The Type of storage medium.
  ''' </summary>
  Public tymed As Integer
  ''' <summary>
  ''' Specified based on tymed.
  ''' </summary>
  Public unionmember As IntPtr
  ''' <summary>
  ''' pointer to controlling IUnknown
  ''' </summary>
  Public pUnkForRelease As IntPtr
End Structure

<System.Runtime.InteropServices.ComVisible(False)> Public Enum OLERENDER
  ''' <summary>
  ''' Values are interop numbers; keep them unchanged.
  ''' </summary>
  OLERENDER_NONE = 0
  OLERENDER_DRAW = 1
  OLERENDER_FORMAT = 2
  OLERENDER_ASIS = 3
End Enum

#End Region

''' <summary>
''' Standard clipboard formats (FORMATETC.cfFormat).
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Public Enum CLIPFORMAT As Short
  CF_BITMAP = 2
End Enum
