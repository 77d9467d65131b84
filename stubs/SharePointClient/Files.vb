' Stand-in for the SharePoint client library (CSOM), written for this program: it keeps
' SharePoint sites in a local folder (environment variable SHAREPOINT_STORE) instead of
' talking to a server. This file: files and folders of document libraries.

Namespace Microsoft.SharePoint.Client

    ''' <summary>
    ''' Folder's public surface here is only Files; CSOM's Folder also exposes Name, Folders and a
    ''' public ServerRelativeUrl, which this class lacks or keeps Friend.
    ''' </summary>
    Public Class File
        Inherits ClientObject

        Friend ReadOnly ServerRelativeUrl As String
        Private ReadOnly _item As ListItem

        Friend Sub New(context As ClientContext, serverRelativeUrl As String, item As ListItem)
            MyBase.New(context)
            Me.ServerRelativeUrl = serverRelativeUrl
            _item = item
        End Sub

        ''' <summary>The file's item in its document library (ID known after ExecuteQuery).</summary>
        Public ReadOnly Property ListItemAllFields As ListItem
            Get
                Return _item
            End Get
        End Property

        ''' <summary>Reads a file of the store at once (sign-in is checked).</summary>
        Public Shared Function OpenBinaryDirect(context As ClientContext, serverRelativeUrl As String) As FileInformation
            If context Is Nothing Then Throw New ArgumentNullException(NameOf(context))
            Store.CheckUser(context.Credentials)
            Dim path = Store.LocalPath(Store.NormalizePath(serverRelativeUrl))
            If Not System.IO.File.Exists(path) Then Throw Store.NotFound()
            Return New FileInformation(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(path)))
        End Function
    End Class

    Public Class FileInformation
        Private ReadOnly _stream As System.IO.Stream

        Friend Sub New(stream As System.IO.Stream)
            _stream = stream
        End Sub

        Public ReadOnly Property Stream As System.IO.Stream
            Get
                Return _stream
            End Get
        End Property
    End Class

    Public Class Folder
        Inherits ClientObject

        Friend ReadOnly ServerRelativeUrl As String
        Private ReadOnly _files As FileCollection

        Friend Sub New(context As ClientContext, serverRelativeUrl As String)
            MyBase.New(context)
            Me.ServerRelativeUrl = serverRelativeUrl
            _files = New FileCollection(Me)
        End Sub

        Public ReadOnly Property Files As FileCollection
            Get
                Return _files
            End Get
        End Property
    End Class

    Public Class FileCollection
        Inherits ClientObject

        Private ReadOnly _folder As Folder

        Friend Sub New(folder As Folder)
            MyBase.New(folder.Context)
            _folder = folder
        End Sub

        ''' <summary>Queues the upload; ExecuteQuery writes the bytes and the library item.</summary>
        Public Function Add(parameters As FileCreationInformation) As File
            If parameters Is Nothing Then Throw New ArgumentNullException(NameOf(parameters))
            If String.IsNullOrEmpty(parameters.Url) Then Throw New ArgumentException("FileCreationInformation.Url is empty.", NameOf(parameters))
            Dim url = parameters.Url
            url = Store.NormalizePath(If(url.StartsWith("/") OrElse url.Contains("://"), url, _folder.ServerRelativeUrl & "/" & url))
            Dim content = If(parameters.Content Is Nothing, New Byte() {}, DirectCast(parameters.Content.Clone(), Byte()))
            Dim overwrite = parameters.Overwrite
            Dim file As New File(Context, url, New ListItem(Store.LibraryOf(Context, url), 0, False))
            Context.Enqueue(Sub() Store.WriteFile(file, content, overwrite))
            Return file
        End Function
    End Class

    ''' <summary>
    ''' Unlike the CSOM class, this one has no ContentStream property, so an upload can only pass
    ''' its bytes as a byte array through Content.
    ''' </summary>
    Public Class FileCreationInformation
        Public Property Content As Byte()
        Public Property Url As String
        Public Property Overwrite As Boolean
    End Class

End Namespace
