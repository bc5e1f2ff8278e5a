' Serves a single bitmap to native code through the COM IDataObject interface. SetImage loads or
' copies an image into the private bitmap and fills the public FORMATETC with a CF_BITMAP/GDI
' description. GetData then hands out a fresh GDI bitmap handle on each call. The other interface
' members only trace their name and return empty results or E_NOTIMPL, so the object offers no
' format enumeration, format query or change notification.
Option Explicit On
Option Strict On

Imports System
Imports System.Runtime.InteropServices.ComTypes

    Public Class myDataObject
        Implements IDataObject

        ''' <summary>
        ''' Starts as a blank 16 by 16 bitmap, so GetData still returns a valid handle if SetImage
        ''' was never called or every SetImage call failed.
        ''' </summary>
        Private mBitmap As New Bitmap(16, 16)
        ''' <summary>
        ''' Stays all default until a SetImage call succeeds. Callers can read it to learn the
        ''' format being offered, but GetData does not consult it.
        ''' </summary>
        Public mpFormatetc As New FORMATETC

        ' These are the HRESULT return values expected by
        ' IDataObject and IEnumFORMATETC interfaces.
        Private Const S_OK As Integer = 0
        Private Const E_POINTER As Integer = &H80004003
        Private Const E_NOTIMPL As Integer = &H80004001
        Private Const E_FAIL As Integer = &H80004005

        Public Sub GetData(ByRef pFormatetc As FORMATETC, ByRef pMedium As System.Runtime.InteropServices.ComTypes.STGMEDIUM) Implements System.Runtime.InteropServices.ComTypes.IDataObject.GetData
            ' The requested FORMATETC is ignored. Each call creates a new HBITMAP from the current
            ' bitmap, whatever format was asked for.
            Dim backingfiledata As IntPtr = mBitmap.GetHbitmap
            pMedium.tymed = TYMED.TYMED_GDI
            pMedium.unionmember = backingfiledata
            ' With no release object, the receiver owns the handle and frees it through
            ' ReleaseStgMedium. Every GetData call therefore leaves one handle for the caller to
            ' free.
            pMedium.pUnkForRelease = Nothing
        End Sub

        ' Implementation of the GetDataHere method of IDataObject interface.
        Public Sub GetDataHere(ByRef pFormatetc As FORMATETC, ByRef pMedium As System.Runtime.InteropServices.ComTypes.STGMEDIUM) Implements System.Runtime.InteropServices.ComTypes.IDataObject.GetDataHere
            Trace.WriteLine("GetDataHere")
            ' Replaces the caller's medium with an empty one instead of writing data into the
            ' storage it supplied.
            pMedium = New System.Runtime.InteropServices.ComTypes.STGMEDIUM
        End Sub

        Public Function QueryGetData(ByRef pFormatetc As FORMATETC) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.QueryGetData
            Trace.WriteLine("QueryGetData")
            ' Answers E_NOTIMPL for every format, so this method never confirms that bitmap data
            ' is available.
            Return E_NOTIMPL
        End Function

        Public Function GetCanonicalFormatEtc(ByRef pFormatetcIn As FORMATETC, ByRef pFormatetcOut As FORMATETC) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.GetCanonicalFormatEtc
            Trace.WriteLine("GetCanonicalFormatEtc")
            ' Clears the output so the caller gets no leftover values alongside the failure code.
            pFormatetcOut = New FORMATETC
            Return E_NOTIMPL
        End Function

        ' Implementation of the SetData method of IDataObject interface.
        Public Sub SetData(ByRef pFormatetc As FORMATETC, ByRef pMedium As System.Runtime.InteropServices.ComTypes.STGMEDIUM, ByVal fRelease As Boolean) Implements System.Runtime.InteropServices.ComTypes.IDataObject.SetData
            Trace.WriteLine("SetData")
        End Sub

        ' Implementation of the EnumFormatEtc method of IDataObject interface.
        Public Function EnumFormatEtc(ByVal dwDirection As DATADIR) As IEnumFORMATETC Implements System.Runtime.InteropServices.ComTypes.IDataObject.EnumFormatEtc
            Trace.WriteLine("EnumFormatEtc")
            ' Returning Nothing gives callers no enumerator, so the offered format can't be
            ' discovered this way.
            Return Nothing
        End Function

        ' Implementation of the DAdvise method of IDataObject interface.
        Public Function DAdvise(ByRef pFormatetc As FORMATETC, ByVal advf As ADVF, ByVal pAdvSink As IAdviseSink, ByRef pdwConnection As Integer) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.DAdvise
            Trace.WriteLine("DAdvise")
            ' A zero connection tells the caller no advisory link was made.
            pdwConnection = 0
            Return E_NOTIMPL
        End Function

        ' Implementation of the DUnadvise method of IDataObject interface.
        Public Sub DUnadvise(ByVal dwConnection As Integer) Implements System.Runtime.InteropServices.ComTypes.IDataObject.DUnadvise
            Trace.WriteLine("DUnadvise")
        End Sub

        ' Implementation of the EnumDAdvise method of IDataObject interface.
        Public Function EnumDAdvise(ByRef ppenumAdvise As System.Runtime.InteropServices.ComTypes.IEnumSTATDATA) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.EnumDAdvise
            Trace.WriteLine("EnumDAdvise")
            ppenumAdvise = Nothing
            Return E_NOTIMPL
        End Function

        ' Constructor.
        Public Sub New()
        End Sub

        Public Sub SetImage(strFilename As String)
            Try
                ' A file that fails to load or isn't a raster bitmap (for example a metafile)
                ' throws. The empty Catch below then keeps the previous bitmap and format
                ' unchanged.
                mBitmap = DirectCast(Image.FromFile(strFilename, True), Bitmap)
                mpFormatetc.cfFormat = CLIPFORMAT.CF_BITMAP
                mpFormatetc.ptd = IntPtr.Zero
                mpFormatetc.dwAspect = DVASPECT.DVASPECT_CONTENT
                ' An lindex of -1 requests all of the data, the usual value for the content
                ' aspect.
                mpFormatetc.lindex = -1
                mpFormatetc.tymed = TYMED.TYMED_GDI
            Catch
            End Try
        End Sub

        Public Sub SetImage(image As Image)

            Try
                ' Copies the image into a new Bitmap, so the caller may dispose its own image
                ' afterwards. A failure here is swallowed like in the file overload.
                mBitmap = New Bitmap(image)
                mpFormatetc.cfFormat = CLIPFORMAT.CF_BITMAP
                mpFormatetc.ptd = IntPtr.Zero
                mpFormatetc.dwAspect = DVASPECT.DVASPECT_CONTENT
                mpFormatetc.lindex = -1
                mpFormatetc.tymed = TYMED.TYMED_GDI
            Catch
            End Try
        End Sub

    End Class
