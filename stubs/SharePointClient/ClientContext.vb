' Stand-in for the SharePoint client library (CSOM), written for this program: it keeps
' SharePoint sites in a local folder (environment variable SHAREPOINT_STORE) instead of
' talking to a server. This file: client context, credentials, web.

Imports System.Net
Imports System.Security

Namespace Microsoft.SharePoint.Client

    ''' <summary>Base of every object that a ClientContext can load.</summary>
    Public MustInherit Class ClientObject
        Friend ReadOnly Context As ClientContext

        Friend Sub New(context As ClientContext)
            Me.Context = context
        End Sub

        ''' <summary>Queues what loading this object needs when ExecuteQuery runs.</summary>
        Friend Overridable Sub QueueLoad()
        End Sub
    End Class

    ''' <summary>Connection to one site. Requests are queued and run by ExecuteQuery.</summary>
    Public Class ClientContext
        Implements IDisposable

        Friend ReadOnly Url As String
        Friend ReadOnly SitePath As String
        Private ReadOnly _web As Web
        Private ReadOnly _pending As New System.Collections.Generic.List(Of Action)
        Friend ReadOnly PendingNewItems As New System.Collections.Generic.List(Of ListItem)

        Public Sub New(url As String)
            Dim uri As Uri = Nothing
            If url Is Nothing OrElse Not Uri.TryCreate(url, UriKind.Absolute, uri) Then
                Throw New ArgumentException("The site URL must be an absolute URL.", NameOf(url))
            End If
            Me.Url = url.TrimEnd("/"c)
            SitePath = Store.NormalizePath(url)
            _web = New Web(Me)
            RequestTimeout = 180000
        End Sub

        Public Property Credentials As ICredentials
        Public Property RequestTimeout As Integer

        Public ReadOnly Property Web As Web
            Get
                Return _web
            End Get
        End Property

        Public Sub Load(Of T As ClientObject)(clientObject As T)
            If clientObject Is Nothing Then Throw New ArgumentNullException(NameOf(clientObject))
            clientObject.QueueLoad()
        End Sub

        Friend Sub Enqueue(operation As Action)
            _pending.Add(operation)
        End Sub

        ''' <summary>Checks sign-in and the site, then runs the queued requests in order.</summary>
        Public Sub ExecuteQuery()
            Dim operations = _pending.ToArray()
            _pending.Clear()
            Store.CheckUser(Credentials)
            If Not System.IO.Directory.Exists(Store.LocalPath(SitePath)) Then Throw Store.NotFound()
            For Each operation In operations
                operation()
            Next
        End Sub

        ''' <summary>Holds no resources; the context stays usable afterwards.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>User name and password checked against users.xml of the store.</summary>
    Public Class SharePointOnlineCredentials
        Implements ICredentials

        Friend ReadOnly UserName As String
        Friend ReadOnly Password As String

        Public Sub New(userName As String, password As SecureString)
            If userName Is Nothing Then Throw New ArgumentNullException(NameOf(userName))
            If password Is Nothing Then Throw New ArgumentNullException(NameOf(password))
            Me.UserName = userName
            Me.Password = New NetworkCredential(userName, password).Password
        End Sub

        Private Function GetCredential(uri As Uri, authType As String) As NetworkCredential Implements ICredentials.GetCredential
            Return New NetworkCredential(UserName, Password)
        End Function
    End Class

    Public Class Web
        Inherits ClientObject

        Private ReadOnly _lists As ListCollection

        Friend Sub New(context As ClientContext)
            MyBase.New(context)
            _lists = New ListCollection(context)
        End Sub

        Public ReadOnly Property Lists As ListCollection
            Get
                Return _lists
            End Get
        End Property

        ''' <summary>Accepts a server-relative URL or an absolute one (only its path is used).</summary>
        Public Function GetFolderByServerRelativeUrl(serverRelativeUrl As String) As Folder
            Return New Folder(Context, Store.NormalizePath(serverRelativeUrl))
        End Function
    End Class

End Namespace
