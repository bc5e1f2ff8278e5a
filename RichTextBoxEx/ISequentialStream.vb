Imports System.Runtime.InteropServices

#Region "IStream support"

''' <summary>
''' Represents the ActiveX ISequentialStream interface, enabling a managed 
''' object to support the stream Read and Write interface methods.
''' </summary>
<Guid("0c733a30-2a1c-11ce-ade5-00aa0044773d"), _
InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
Public Interface ISequentialStream
  ''' <summary>
  ''' Reads a specified number of bytes from the stream object into memory 
  ''' starting at the current seek pointer.
  ''' </summary>
  ''' <param name="pv">A pointer to the buffer which the stream data is read into.</param>
  ''' <param name="cb">The number of bytes of data to read from the stream object.</param>
  ''' <param name="pcbRead">A pointer to a ULONG variable that receives 
  ''' the actual number of bytes read from the stream object.</param>
  ''' <returns>If the function returns S_OK, the pointer that indicates the amount 
  ''' of data read from the stream is equal to the amount of data requested.</returns>
  Function Read(ByVal pv As IntPtr, ByVal cb As Integer, ByRef pcbRead As Integer) As Integer

  ''' <summary>
  ''' Writes a specified number of bytes into the stream object starting at the current seek pointer.
  ''' </summary>
  ''' <param name="pv">A pointer to the buffer containing the data to be written to the stream.</param>
  ''' <param name="cb">The number of bytes of data to attempt to write into the stream.</param>
  ''' <param name="pcbWritten">Pointer to a ULONG variable that receives the 
  ''' actual number of bytes written from the buffer.</param>
  ''' <returns>An HRESULT indicating whether the write succeeded.</returns>
  Function Write(ByVal pv As IntPtr, ByVal cb As Integer, ByRef pcbWritten As Integer) As Integer
End Interface

#End Region
