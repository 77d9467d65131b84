' Stand-in for the SharePoint client library (CSOM), written for this program: it keeps
' SharePoint sites in a local folder (environment variable SHAREPOINT_STORE) instead of
' talking to a server. This file: lists, list items, CAML query objects, field values.

Namespace Microsoft.SharePoint.Client

    ''' <summary>
    ''' The numeric values differ from CSOM, where Invalid is -1, File 0 and Folder 1, so compare
    ''' members by name and never as stored integers.
    ''' </summary>
    Public Enum FileSystemObjectType
        Invalid
        File
        Folder
        Web
    End Enum

    Public Class ListCollection
        Inherits ClientObject

        Friend Sub New(context As ClientContext)
            MyBase.New(context)
        End Sub

        Public Function GetByTitle(title As String) As List
            Return New List(Context, title, Context.SitePath, Context.Url)
        End Function
    End Class

    ''' <summary>A list: the file &lt;site folder&gt;/&lt;Title&gt;.xml of the store.</summary>
    Public Class List
        Inherits ClientObject

        Friend ReadOnly Title As String
        Friend ReadOnly SitePath As String
        Friend ReadOnly SiteUrl As String
        Private _entityTypeName As String

        Friend Sub New(context As ClientContext, title As String, sitePath As String, siteUrl As String)
            MyBase.New(context)
            Me.Title = title
            Me.SitePath = sitePath
            Me.SiteUrl = siteUrl
        End Sub

        Friend ReadOnly Property FilePath As String
            Get
                Return System.IO.Path.Combine(Store.LocalPath(SitePath), Title & ".xml")
            End Get
        End Property

        Public ReadOnly Property EntityTypeName As String
            Get
                If _entityTypeName Is Nothing Then Throw New InvalidOperationException("The property or field 'EntityTypeName' has not been initialized. It has not been requested or the request has not been executed.")
                Return _entityTypeName
            End Get
        End Property

        Friend Overrides Sub QueueLoad()
            Context.Enqueue(Sub()
                                Dim root = Store.OpenList(Me).Root
                                _entityTypeName = If(Store.Attr(root, "EntityTypeName"), If(Store.Attr(root, "Title"), Title))
                            End Sub)
        End Sub

        Private Sub QueueExistenceCheck()
            Context.Enqueue(Sub() Store.OpenList(Me))
        End Sub

        Public Function GetItems(query As CamlQuery) As ListItemCollection
            QueueExistenceCheck()
            Return New ListItemCollection(Me, If(query Is Nothing, Nothing, query.ViewXml))
        End Function

        Public Function GetItemById(id As Integer) As ListItem
            Dim item As New ListItem(Me, id, False)
            Context.Enqueue(Sub()
                                Dim element = Store.FindItem(Store.OpenList(Me).Root, id)
                                ' A missing ID leaves the item empty with no error, whereas CSOM
                                ' fails ExecuteQuery with "Item does not exist" when such an item
                                ' is loaded.
                                If element IsNot Nothing Then item.Fill(element, True)
                            End Sub)
            Return item
        End Function

        ''' <summary>The new item gets the next free ID now; it is written by Update + ExecuteQuery.</summary>
        Public Function AddItem(parameters As ListItemCreationInformation) As ListItem
            QueueExistenceCheck()
            Dim id = 0
            ' In SharePoint the server assigns the ID during ExecuteQuery; here it is guessed now,
            ' and it stays 0 when the store is not configured or the list file is missing, until
            ' WriteItem picks one.
            If Store.IsConfigured() AndAlso System.IO.File.Exists(FilePath) Then id = Store.NextId(Me, XDocument.Load(FilePath).Root)
            Dim item As New ListItem(Me, id, True)
            Context.PendingNewItems.Add(item)
            Return item
        End Function
    End Class

    Public Class CamlQuery
        Public Property ViewXml As String

        Public Shared Function CreateAllItemsQuery() As CamlQuery
            Return New CamlQuery With {.ViewXml = "<View Scope='RecursiveAll'></View>"}
        End Function
    End Class

    ''' <summary>
    ''' CSOM's FolderUrl, LeafName and UnderlyingObjectType are absent and AddItem ignores its
    ''' argument, so new items always go to the list root and are never folders.
    ''' </summary>
    Public Class ListItemCreationInformation
    End Class

    Public Class FieldUrlValue
        Public Property Url As String
        Public Property Description As String
    End Class

    Public Class ListItem
        Inherits ClientObject

        Friend ReadOnly ParentList As List
        Friend IsNew As Boolean
        Friend ReadOnly Dirty As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Private _id As Integer
        Private _objectType As Global.Microsoft.SharePoint.Client.FileSystemObjectType
        Private ReadOnly _stored As New Dictionary(Of String, XElement)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly _assigned As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly _text As FieldStringValues

        Friend Sub New(list As List, id As Integer, isNew As Boolean)
            MyBase.New(list.Context)
            ParentList = list
            _id = id
            Me.IsNew = isNew
            _text = New FieldStringValues(Me)
        End Sub

        Public Property Id As Integer
            Get
                Return _id
            End Get
            Friend Set(value As Integer)
                _id = value
            End Set
        End Property

        ''' <summary>Assigned values come back with their .NET type; stored ones are typed by the store.</summary>
        Default Public Property Item(fieldName As String) As Object
            Get
                If String.Equals(fieldName, "ID", StringComparison.OrdinalIgnoreCase) Then Return _id
                Dim value As Object = Nothing
                If _assigned.TryGetValue(fieldName, value) Then Return value
                Dim element As XElement = Nothing
                If _stored.TryGetValue(fieldName, element) Then Return Store.ReadField(element)
                Return Nothing
            End Get
            Set(value As Object)
                If TypeOf value Is DBNull Then value = Nothing
                _assigned(fieldName) = value
                Dirty.Add(fieldName)
            End Set
        End Property

        ''' <summary>
        ''' The texts are built locally from the current values, including assigned but unsaved
        ''' ones, while CSOM needs FieldValuesAsText loaded and returns the server's rendering.
        ''' </summary>
        Public ReadOnly Property FieldValuesAsText As FieldStringValues
            Get
                Return _text
            End Get
        End Property

        Public ReadOnly Property FileSystemObjectType As Global.Microsoft.SharePoint.Client.FileSystemObjectType
            Get
                Return _objectType
            End Get
        End Property

        Public Sub Update()
            Context.Enqueue(Sub() Store.WriteItem(Me))
        End Sub

        Friend Overrides Sub QueueLoad()
            If IsNew Then Return
            Context.Enqueue(Sub()
                                Dim element = Store.FindItem(Store.OpenList(ParentList).Root, _id)
                                If element IsNot Nothing Then Fill(element, False)
                            End Sub)
        End Sub

        ''' <summary>Takes ID, object type and fields from an Item element of a list file.</summary>
        Friend Sub Fill(element As XElement, keepAssigned As Boolean)
            _id = Store.ItemId(element)
            _objectType = Store.ParseObjectType(Store.Attr(element, "FileSystemObjectType"))
            _stored.Clear()
            For Each field In element.Elements("Field")
                Dim name = Store.Attr(field, "Name")
                If name IsNot Nothing AndAlso Not _stored.ContainsKey(name) Then _stored.Add(name, field)
            Next
            If Not keepAssigned Then
                For Each name In _assigned.Keys.Where(Function(k) Not Dirty.Contains(k)).ToArray()
                    _assigned.Remove(name)
                Next
            End If
        End Sub
    End Class

    ''' <summary>Field values of an item as display text.</summary>
    Public Class FieldStringValues
        Inherits ClientObject

        Private ReadOnly _item As ListItem

        Friend Sub New(item As ListItem)
            MyBase.New(item.Context)
            _item = item
        End Sub

        Default Public ReadOnly Property Item(fieldName As String) As String
            Get
                Return Store.DisplayText(_item(fieldName))
            End Get
        End Property
    End Class

    ''' <summary>Items of a list selected by CAML; filled when loaded and ExecuteQuery runs.</summary>
    Public Class ListItemCollection
        Inherits ClientObject
        Implements IEnumerable(Of ListItem)

        Private ReadOnly _list As List
        Private ReadOnly _viewXml As String
        Private _items As ListItem()

        Friend Sub New(list As List, viewXml As String)
            MyBase.New(list.Context)
            _list = list
            _viewXml = viewXml
        End Sub

        Friend Overrides Sub QueueLoad()
            Context.Enqueue(Sub()
                                Dim elements = Store.Query(Store.OpenList(_list).Root.Elements("Item"), _viewXml)
                                _items = elements.Select(Function(element)
                                                             Dim item As New ListItem(_list, 0, False)
                                                             item.Fill(element, False)
                                                             Return item
                                                         End Function).ToArray()
                            End Sub)
        End Sub

        Private ReadOnly Property Items As ListItem()
            Get
                If _items Is Nothing Then Throw New InvalidOperationException("The collection has not been initialized. It has not been requested or the request has not been executed. It may need to be explicitly requested.")
                Return _items
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Length
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As ListItem
            Get
                Return Items(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of ListItem) Implements IEnumerable(Of ListItem).GetEnumerator
            Return DirectCast(Items, IEnumerable(Of ListItem)).GetEnumerator()
        End Function

        Private Function GetEnumeratorUntyped() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

End Namespace
