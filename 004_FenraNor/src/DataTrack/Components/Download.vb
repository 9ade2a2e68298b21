Imports System.Net

Namespace DataTrack.Components
  <Serializable()> _
  Public Class Download
    Private xhttpPath As String
    Private xDestination As String
    Private xDownloadComplete As Boolean = False
    Public Event OnComplete()
    Public Event OnDownload(ByVal PercentComplete As Double, ByVal BytesRead As Integer, ByVal TotalBytes As Integer)
    Public Event OnError()
    ReadOnly Property DownloadComplete()
      Get
        Return xDownloadComplete
      End Get
    End Property
    ReadOnly Property Destination() As String
      Get
        Return xDestination
      End Get
    End Property
    ReadOnly Property Source() As String
      Get
        Return xhttpPath
      End Get
    End Property
    ''' <summary>
    ''' Only stores the URL and the target path; nothing is fetched until DownLoadFile is called.
    ''' </summary>
    Sub New(ByVal httpPath As String, ByVal Destination As String)
      xhttpPath = httpPath
      xDestination = Destination
    End Sub
    ''' <summary>
    ''' Any existing file at the destination is deleted first, so a request that fails leaves no old
    ''' copy behind.
    ''' </summary>
    Public Sub DownLoadFile()
      Dim fs As System.IO.FileStream
      If System.IO.File.Exists(xDestination) = True Then
        System.IO.File.Delete(Destination)
      End If
      Dim myWebRequest As HttpWebRequest
      Dim myWebResponse As HttpWebResponse
      ' If creating the request or getting the response fails, OnError is raised and the method
      ' returns with DownloadComplete still False.
      Try
        myWebRequest = HttpWebRequest.Create(xhttpPath)
        myWebResponse = myWebRequest.GetResponse
      Catch ex As Exception
        RaiseEvent OnError()
        Exit Sub
      End Try
      Try
        Dim ReadStream As System.IO.Stream = myWebResponse.GetResponseStream()
        ' VB array bounds are inclusive, so this buffer holds ContentLength + 1 bytes. An unknown
        ' length of -1 gives an empty array and ReadLength 0.
        Dim ReadBytes As Byte() = New Byte(CInt(myWebResponse.ContentLength)) {}
        Dim ReadLength As Int32 = ReadBytes.Length
        Dim ReadCounter As Int32 = 0
        ' With no Content-Length, the whole body is copied into memory at once. Because ReadLength
        ' is 0, the read loop below is then skipped.
        If myWebResponse.ContentLength < 0 Then
          Dim ms As New System.IO.MemoryStream()
          ReadStream.CopyTo(ms)
          ReadBytes = ms.ToArray()
          ReadCounter = ReadBytes.Length
        End If
        ' Stops when the expected count has arrived or the stream ends early. After each chunk,
        ' OnDownload reports progress against the buffer length: 500 bytes of a 1000-byte buffer
        ' reports 50.
        While Not ReadLength <= 0
          Dim Readed As Integer = ReadStream.Read(ReadBytes, ReadCounter, ReadLength)
          If Readed = 0 Then Exit While
          ReadCounter += Readed
          ReadLength -= Readed
          RaiseEvent OnDownload(((ReadCounter / ReadBytes.Length) * 100), ReadCounter, ReadBytes.Length)
        End While
        fs = New System.IO.FileStream(xDestination, IO.FileMode.Create)
        ' Only ReadCounter bytes are written, so any unused tail of the buffer never reaches the
        ' file.
        fs.Write(ReadBytes, 0, ReadCounter)
        ReadStream.Close()
        fs.Close()
        ' The flag is set only after the file has been written and closed.
        xDownloadComplete = True
        RaiseEvent OnComplete()
      Catch ex As Exception
        RaiseEvent OnError()
      Finally
        If fs IsNot Nothing Then fs.Close()
        myWebResponse.Close()
      End Try
    End Sub
  End Class
End Namespace
