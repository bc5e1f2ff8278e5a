Option Explicit On
Option Strict On

Imports System
Imports System.Runtime.InteropServices.ComTypes

    Public Class myDataObject
        Implements IDataObject

        ''' <summary>
        ''' Starts as a 16x16 bitmap so GetData always has something to return.
        ''' </summary>
        Private mBitmap As New Bitmap(16, 16)
        ''' <summary>
        ''' Filled only after a bitmap loads successfully. Until then every field holds its default
        ''' value.
        ''' </summary>
        Public mpFormatetc As New FORMATETC

        ' These are the HRESULT return values expected by
        ' IDataObject and IEnumFORMATETC interfaces.
        Private Const S_OK As Integer = 0
        Private Const E_POINTER As Integer = &H80004003
        Private Const E_NOTIMPL As Integer = &H80004001
        Private Const E_FAIL As Integer = &H80004005

        ''' <summary>
        ''' Returns the bitmap whatever format is asked for. Before any successful SetImage, this is
        ''' the blank 16x16 bitmap.
        ''' </summary>
        Public Function GetData(ByRef pFormatetc As FORMATETC, ByRef pMedium As STGMEDIUM) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.GetData
            ' GetHbitmap creates a new GDI handle on every call. Because pUnkForRelease is zero,
            ' the receiver owns the handle and frees it when it releases the medium.
            Dim backingfiledata As IntPtr = mBitmap.GetHbitmap
            pMedium.tymed = TYMED.TYMED_GDI
            pMedium.unionmember = backingfiledata
            pMedium.pUnkForRelease = IntPtr.Zero
            Return S_OK
        End Function

        ' Implementation of the GetDataHere method of IDataObject interface.
        Public Function GetDataHere(ByRef pFormatetc As FORMATETC, ByRef pMedium As STGMEDIUM) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.GetDataHere
            Trace.WriteLine("GetDataHere")
            pMedium = New STGMEDIUM
            Return E_NOTIMPL
        End Function

        Public Function QueryGetData(ByRef pFormatetc As FORMATETC) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.QueryGetData
            Trace.WriteLine("QueryGetData")
            Return E_NOTIMPL
        End Function

        Public Function GetCanonicalFormatEtc(ByRef pFormatetcIn As FORMATETC, ByRef pFormatetcOut As FORMATETC) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.GetCanonicalFormatEtc
            Trace.WriteLine("GetCanonicalFormatEtc")
            pFormatetcOut = New FORMATETC
            Return E_NOTIMPL
        End Function

        ' Implementation of the SetData method of IDataObject interface.
        Public Function SetData(ByRef pFormatetc As FORMATETC, ByRef pMedium As STGMEDIUM, ByVal fRelease As Boolean) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.SetData
            Trace.WriteLine("SetData")
            Return S_OK
        End Function

        ' Implementation of the EnumFormatEtc method of IDataObject interface.
        Public Function EnumFormatEtc(ByVal dwDirection As Integer, ByVal penum As IEnumFORMATETC) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.EnumFormatEtc
            Trace.WriteLine("EnumFormatEtc")
            Return S_OK
        End Function

        ' Implementation of the DAdvise method of IDataObject interface.
        Public Function DAdvise(ByRef pFormatetc As FORMATETC, ByVal advf As Integer, ByVal pAdvSink As IAdviseSink, ByRef pdwConnection As Integer) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.DAdvise
            Trace.WriteLine("DAdvise")
            pdwConnection = 0
            Return E_NOTIMPL
        End Function

        ' Implementation of the DUnadvise method of IDataObject interface.
        Public Function DUnadvise(ByVal dwConnection As Integer) As Integer Implements System.Runtime.InteropServices.ComTypes.IDataObject.DUnadvise
            Trace.WriteLine("DUnadvise")
            Return E_NOTIMPL
        End Function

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
                ' A file that loads as a non-Bitmap image fails the DirectCast. The Catch then
                ' leaves the previous bitmap and format unchanged.
                mBitmap = DirectCast(Image.FromFile(strFilename, True), Bitmap)
                ' CF_BITMAP goes with TYMED_GDI below. GetData always returns a GDI handle.
                mpFormatetc.cfFormat = CLIPFORMAT.CF_BITMAP
                mpFormatetc.ptd = IntPtr.Zero
                mpFormatetc.dwAspect = DVASPECT.DVASPECT_CONTENT
                ' -1 means all of the data rather than one page or part.
                mpFormatetc.lindex = -1
                mpFormatetc.tymed = TYMED.TYMED_GDI
            Catch
            End Try
        End Sub

        Public Sub SetImage(image As Image)

            Try
                ' Copies the image into a new Bitmap so later changes to the caller's image do not
                ' reach this object. A Nothing image leaves state unchanged.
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
