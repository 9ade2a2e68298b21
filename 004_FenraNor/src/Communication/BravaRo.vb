Imports System.Drawing
Imports Microsoft.Win32
Imports System.ComponentModel.Design
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Windows.Forms
Imports FenraNor.Components
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports System.Collections
Imports System.Runtime.CompilerServices


Namespace Communication

    ''' <summary>
    ''' Connects copies of the program on one machine through .NET Remoting, so a string sent by one
    ''' surfaces as an event in the process that owns the listening channel. A Communication built
    ''' with PrimaryChannel True opens an HTTP server channel bound to loopback and registers
    ''' CommunicationComponent as a single-call service. Each incoming SendMessage then forwards
    ''' through the shared ComComponent reference to MessageReceivedSub and the MessageReceived
    ''' event. Message sends by lazily creating the proxy held in ComComponentService.
    ''' ImageContainer keeps ImageItem components in an ImageCollection and copies their images into
    ''' an ImageList.
    ''' </summary>
    Public Class Communication

        Public Event MessageReceived(ByVal Message As String)

        ''' <summary>
        ''' Becomes True only after the channel, its registration and the service registration all
        ''' succeed; any exception leaves it False.
        ''' </summary>
        Private xServerStarted As Boolean = False
        Public ReadOnly Property CommunciationStarted() As Boolean
            Get
                Return xServerStarted
            End Get
        End Property


        Private httpChannel As Runtime.Remoting.Channels.Http.HttpServerChannel


        Public Sub New(ByVal PrimaryChannel As Boolean)
            ' Every instance, primary or not, takes over ComComponent, so incoming messages are
            ' raised on the most recently constructed Communication.
            ComComponent = Me

            If PrimaryChannel Then
                Try
                    Dim channelProperties As New Hashtable
                    ' Port and binding must match the URL in CommunicationComponentService;
                    ' binding to loopback accepts only connections from this machine.
                    channelProperties("port") = 4015
                    channelProperties("bindTo") = "127.0.0.1"
                    ' Creating the channel starts listening, and registering it fails if a channel
                    ' with the same name already exists in this process, for example from a second
                    ' primary instance; either failure lands in the Catch.
                    httpChannel = New Runtime.Remoting.Channels.Http.HttpServerChannel(channelProperties, Nothing)
                    Runtime.Remoting.Channels.ChannelServices.RegisterChannel(httpChannel)

                    If Not Runtime.Remoting.RemotingConfiguration.ApplicationName = "FenraNorComponents" Then Runtime.Remoting.RemotingConfiguration.ApplicationName = "FenraNorComponents"

                    ' SingleCall builds a new CommunicationComponent for every request, so nothing
                    ' survives between messages and delivery depends on ComComponent, which is set
                    ' before this registration.
                    Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(CommunicationComponent), "FenraNorComponents.soap", Runtime.Remoting.WellKnownObjectMode.SingleCall)

                    xServerStarted = True
                Catch ex As Exception
                    xServerStarted = False
                End Try
            End If

        End Sub

        ''' <summary>
        ''' Called from the remoting request thread, so MessageReceived fires off the UI thread and
        ''' handlers that touch forms must marshal back themselves.
        ''' </summary>
        Friend Sub MessageReceivedSub(ByVal Message As String)
            RaiseEvent MessageReceived(Message)
        End Sub

    End Class


    <Serializable()> _
    Friend Class CommunicationComponent
        Inherits MarshalByRefObject

        Public Sub SendMessage(ByVal Message As String)
            ComComponent.MessageReceivedSub(Message)
        End Sub

    End Class


    Public Class Message
        Private xMessage As String

        Public Sub SendMessage()
            ' All exceptions are swallowed: an absent listener or a proxy that was never created
            ' gives the caller no signal.
            Try
                ComComponentService.SendMessage(xMessage)
            Catch ex As Exception

            End Try
        End Sub

        Public Sub New(ByVal Message As String)
            Try
                ' The proxy is created once and shared by later messages; if creation throws, it
                ' stays Nothing and sending fails silently.
                If ComComponentService Is Nothing Then ComComponentService = New FenraNor.Components.Communication.Reference.CommunicationComponentService
            Catch ex As Exception

            End Try
            xMessage = Message
        End Sub
    End Class


End Namespace

Namespace Components

    <System.ComponentModel.DefaultEvent("OnImageAdded")> Public Class ImageContainer
        Inherits System.ComponentModel.Component


        Private components As System.ComponentModel.IContainer

        Public Sub New()
            MyBase.New()
            InitializeComponent()

        End Sub


        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If

            End If
            MyBase.Dispose(disposing)
        End Sub


        'Required by the Component Designer
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            components = New System.ComponentModel.Container
        End Sub

        Private xImageItems As New ImageCollection(Me)

        <Browsable(True)> _
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
        Public Property ImageItems() As ImageCollection
            Get
                Return xImageItems
            End Get
            Set(ByVal value As ImageCollection)
                xImageItems = value
            End Set
        End Property

        Public Event OnImageAdded()

        ''' <summary>
        ''' Appends in collection order; with ClearFormerImages False and 3 images already present,
        ''' the first item lands at index 3. A Nothing list does nothing.
        ''' </summary>
        Public Sub ConvertItemsToImageList(ByVal ImageList As ImageList, ByVal ClearFormerImages As Boolean)
            If ImageList IsNot Nothing Then
                If ClearFormerImages Then ImageList.Images.Clear()

                For Each MyImageItem As ImageItem In ImageItems
                    MyImageItem.AddImageToImageList(ImageList)
                Next
            End If
        End Sub

        Friend Sub OnImageAddedHandler()
            RaiseEvent OnImageAdded()
        End Sub

    End Class

    <System.ComponentModel.ToolboxItem(False)> <System.ComponentModel.DesignTimeVisible(False)> Public Class ImageItem
        Inherits System.ComponentModel.Component

        Public Sub New()
            MyBase.New()
        End Sub


        Private xParent As ImageContainer

        Private xItemImage As Image
        Public Property ItemImage() As Image
            Get
                Return xItemImage
            End Get
            Set(ByVal value As Image)
                xItemImage = value
            End Set
        End Property

        Private xItemAlternativeImage As Image
        Public Property ItemAlternativeImage() As Image
            Get
                Return xItemAlternativeImage
            End Get
            Set(ByVal value As Image)
                xItemAlternativeImage = value
            End Set
        End Property

        Private xItemUseAlternative As Boolean = False
        Public Property ItemUseAlternative() As Boolean
            Get
                Return xItemUseAlternative
            End Get
            Set(ByVal value As Boolean)
                xItemUseAlternative = value
            End Set
        End Property


        Public Sub AddImageToImageList(ByVal ImageList As ImageList)
            ' Counted before any add so the Catch can tell whether this item already produced an
            ' image.
            Dim FormerCount As Integer = 0
            If ImageList IsNot Nothing Then FormerCount = ImageList.Images.Count
            Try
                If ImageList IsNot Nothing Then
                    Dim UseAlternative As Boolean = ItemUseAlternative
                    Select Case UseAlternative
                        Case True
                            ' Version 5.1 or later takes the first branch: 5.0 fails both tests
                            ' and adds ItemAlternativeImage, while 6.0 passes the first test and
                            ' adds ItemImage, so the alternative is only used below 5.1.
                            If (Environment.OSVersion.Version.Major > 5) Or (Environment.OSVersion.Version.Major = 5 And Environment.OSVersion.Version.Minor >= 1) Then
                                ' Through the wrapper: without the Windows DLLs (Mono) it falls back to the
                                ' legacy copy instead of leaving the image out and shifting every index after it.
                                Win32.AddImageToImageList(ImageList, ItemImage)
                            Else
                                ImageList.Images.Add(ItemAlternativeImage)
                            End If

                        Case False
                            ' DesignMode is True only while sited in a designer, where the legacy
                            ' copy is used; ItemAlternativeImage is ignored in this case.
                            If DesignMode Then
                                Win32.AddImageToImageListLegacy(ImageList, ItemImage)
                            Else
                                Win32.AddImageToImageList(ImageList, ItemImage)
                            End If
                    End Select
                End If
            Catch ex As Exception
                ' Pads with a blank bitmap of the list's image size only if nothing was added, so
                ' the item still occupies one slot and later indices stay aligned.
                If ImageList IsNot Nothing AndAlso ImageList.Images.Count = FormerCount Then
                    ImageList.Images.Add(New Bitmap(ImageList.ImageSize.Width, ImageList.ImageSize.Height))
                End If
            End Try
        End Sub

    End Class

    Public Class ImageCollection
        Inherits CollectionBase

        Private Parent As ImageContainer

        Friend Sub New(ByVal Control As ImageContainer)
            Parent = Control
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As ImageItem
            Get
                Return CType(Me.List.Item(Index), ImageItem)
            End Get
        End Property

        Public Function Contains(ByVal ImageItem As ImageItem) As Boolean
            Return List.Contains(ImageItem)
        End Function

        Public Function Add(ByVal ImageItem As ImageItem) As Integer
            ' The item is stored before the event fires, so handlers already find it in the
            ' collection.
            Dim NewIndex As Integer = List.Add(ImageItem)
            Parent.OnImageAddedHandler()
            Return NewIndex
        End Function

        Public Sub Remove(ByVal ImageItem As ImageItem)
            List.Remove(ImageItem)
        End Sub

        Public Function IndexOf(ByVal ImageItem As ImageItem) As Integer
            If Contains(ImageItem) Then
                Return List.IndexOf(ImageItem)
            Else
                Return -1
            End If
        End Function
    End Class

End Namespace
