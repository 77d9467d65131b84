' Stand-in for the SharePoint client library (CSOM), written for this program: it keeps
' SharePoint sites in a local folder (environment variable SHAREPOINT_STORE) instead of
' talking to a server. This file: the folder store (paths, sign-in, list files, CAML).
'
' Store layout: <store>/users.xml, a site "/sites/X" is the folder <store>/sites/X (the root
' site is <store>), a list is <site folder>/<Title>.xml, files live under the same paths.

Imports System.Globalization
Imports System.IO
Imports System.Net

Namespace Microsoft.SharePoint.Client

    Friend Module Store

        Private ReadOnly Invariant As CultureInfo = CultureInfo.InvariantCulture
        Private Const IgnoreCase As StringComparison = StringComparison.OrdinalIgnoreCase

        ' ---- paths and sign-in ----

        Function IsConfigured() As Boolean
            Return Not String.IsNullOrWhiteSpace(Environment.GetEnvironmentVariable("SHAREPOINT_STORE"))
        End Function

        Function Root() As String
            Dim folder = Environment.GetEnvironmentVariable("SHAREPOINT_STORE")
            If String.IsNullOrWhiteSpace(folder) Then Throw New InvalidOperationException("The environment variable SHAREPOINT_STORE is not set. It must name the folder that holds the local SharePoint store (users.xml, site folders, list files).")
            Return folder
        End Function

        ''' <summary>Path of an absolute or server-relative URL as "/a/b" ("" for the root).</summary>
        Function NormalizePath(url As String) As String
            url = If(url, "")
            Dim absolute As Uri = Nothing
            If url.Contains("://") AndAlso Uri.TryCreate(url, UriKind.Absolute, absolute) Then url = Uri.UnescapeDataString(absolute.AbsolutePath)
            Dim parts = url.Replace("\"c, "/"c).Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
            If parts.Contains("..") Then Throw New ArgumentException("The URL '" & url & "' leaves the site.")
            Return If(parts.Length = 0, "", "/" & String.Join("/", parts))
        End Function

        Function LocalPath(serverRelativePath As String) As String
            Dim result = Root()
            For Each part In serverRelativePath.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
                result = Path.Combine(result, part)
            Next
            Return result
        End Function

        Function NotFound() As WebException
            Return New WebException("The remote server returned an error: (404) Not Found.", Nothing, WebExceptionStatus.ProtocolError, Nothing)
        End Function

        ''' <summary>Throws 401 unless the credentials name a user/password pair of users.xml.</summary>
        Sub CheckUser(credentials As ICredentials)
            ' In place of the library's real sign-in, only SharePointOnlineCredentials pass, with
            ' the user name matched case-insensitively and the password exactly against an entry
            ' of users.xml.
            Dim usersFile = Path.Combine(Root(), "users.xml")
            Dim user = TryCast(credentials, SharePointOnlineCredentials)
            Dim known = user IsNot Nothing AndAlso System.IO.File.Exists(usersFile) AndAlso
                XDocument.Load(usersFile).Root.Elements("user").Any(Function(u) String.Equals(Attr(u, "name"), user.UserName, IgnoreCase) AndAlso
                                                                            String.Equals(Attr(u, "password"), user.Password, StringComparison.Ordinal))
            If Not known Then Throw New WebException("The remote server returned an error: (401) Unauthorized.", Nothing, WebExceptionStatus.ProtocolError, Nothing)
        End Sub

        ' ---- list files ----

        Function Attr(element As XElement, name As String) As String
            Dim attribute = element.Attribute(name)
            Return If(attribute Is Nothing, Nothing, attribute.Value)
        End Function

        Function OpenList(list As List) As XDocument
            ' The message matches SharePoint's, but it is a plain Exception rather than CSOM's
            ' ServerException, so code that catches ServerException will not catch it here.
            If Not System.IO.File.Exists(list.FilePath) Then Throw New Exception("List '" & list.Title & "' does not exist at site with URL '" & list.SiteUrl & "'.")
            Return XDocument.Load(list.FilePath)
        End Function

        Function ItemId(item As XElement) As Integer
            Dim id As Integer
            Integer.TryParse(Attr(item, "ID"), NumberStyles.Integer, Invariant, id)
            Return id
        End Function

        Function FindItem(root As XElement, id As Integer) As XElement
            Return root.Elements("Item").FirstOrDefault(Function(e) ItemId(e) = id)
        End Function

        Function FindField(item As XElement, name As String) As XElement
            Return item.Elements("Field").FirstOrDefault(Function(f) String.Equals(Attr(f, "Name"), name, IgnoreCase))
        End Function

        ''' <summary>Max ID in the file or among new items this context handed out, plus one.</summary>
        Function NextId(list As List, root As XElement) As Integer
            ' Highest ID plus one, so if the item holding the top ID was deleted its ID is handed
            ' out again, which SharePoint's per-list counter never does. Example: IDs 1, 2, 5 in
            ' the file plus a pending new item 6 give 7.
            Dim max = root.Elements("Item").Select(AddressOf ItemId).DefaultIfEmpty(0).Max()
            For Each pending In list.Context.PendingNewItems
                If String.Equals(pending.ParentList.FilePath, list.FilePath, IgnoreCase) Then max = Math.Max(max, pending.Id)
            Next
            Return max + 1
        End Function

        Function ParseObjectType(text As String) As FileSystemObjectType
            Dim result As FileSystemObjectType
            If text IsNot Nothing AndAlso [Enum].TryParse(text, True, result) Then Return result
            Return FileSystemObjectType.Invalid
        End Function

        Function TryParseBoolean(text As String, ByRef result As Boolean) As Boolean
            Select Case text.Trim().ToLowerInvariant()
                Case "true", "1" : result = True
                Case "false", "0" : result = False
                Case Else : Return False
            End Select
            Return True
        End Function

        ''' <summary>Typed value of a Field element; Nothing when it is empty.</summary>
        Function ReadField(field As XElement) As Object
            Dim type = If(Attr(field, "Type"), "Text").ToLowerInvariant()
            If type = "multichoice" Then
                Dim values = field.Elements("Value").Select(Function(v) v.Value).ToArray()
                Return If(values.Length = 0, Nothing, values)
            End If
            Dim text = field.Value
            If type <> "text" Then text = text.Trim()
            If text.Length = 0 Then Return Nothing
            Try
                Select Case type
                    Case "number" : Return Double.Parse(text, NumberStyles.Float, Invariant)
                    Case "integer", "counter" : Return Integer.Parse(text, NumberStyles.Integer, Invariant)
                    Case "datetime" : Return Date.Parse(text, Invariant, DateTimeStyles.RoundtripKind)
                    Case "url" : Return New FieldUrlValue With {.Url = text, .Description = Attr(field, "Description")}
                    Case "boolean"
                        Dim flag As Boolean
                        If TryParseBoolean(text, flag) Then Return flag
                        Throw New FormatException()
                    Case Else : Return text
                End Select
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
                Throw New FormatException("Field '" & Attr(field, "Name") & "' holds '" & text & "', which is not a valid " & Attr(field, "Type") & " value.", ex)
            End Try
        End Function

        ''' <summary>Writes a .NET value into the named Field of an Item element (type from the value).</summary>
        Sub WriteField(item As XElement, name As String, value As Object)
            Dim field = FindField(item, name)
            If field Is Nothing Then
                field = New XElement("Field", New XAttribute("Name", name))
                item.Add(field)
            End If
            field.RemoveNodes()
            field.SetAttributeValue("Description", Nothing)
            Dim type As String
            Dim text As String = Nothing
            Select Case True
                Case value Is Nothing
                    type = If(Attr(field, "Type"), "Text")
                Case TypeOf value Is String
                    type = "Text" : text = CStr(value)
                Case TypeOf value Is Integer, TypeOf value Is Short, TypeOf value Is Long, TypeOf value Is Byte
                    type = "Integer" : text = Convert.ToString(value, Invariant)
                Case TypeOf value Is Double
                    type = "Number" : text = DirectCast(value, Double).ToString("R", Invariant)
                Case TypeOf value Is Single, TypeOf value Is Decimal
                    type = "Number" : text = Convert.ToString(value, Invariant)
                Case TypeOf value Is Boolean
                    type = "Boolean" : text = If(DirectCast(value, Boolean), "true", "false")
                Case TypeOf value Is Date
                    ' Dates are written with no offset and read back with Kind Unspecified,
                    ' without the conversion to UTC that CSOM applies to date field values.
                    type = "DateTime" : text = DirectCast(value, Date).ToString("yyyy-MM-dd'T'HH:mm:ss", Invariant)
                Case TypeOf value Is String()
                    type = "MultiChoice"
                    For Each choice In DirectCast(value, String())
                        field.Add(New XElement("Value", choice))
                    Next
                Case TypeOf value Is FieldUrlValue
                    Dim link = DirectCast(value, FieldUrlValue)
                    type = "URL" : text = link.Url
                    field.SetAttributeValue("Description", link.Description)
                Case Else
                    type = "Text" : text = Convert.ToString(value, Invariant)
            End Select
            field.SetAttributeValue("Type", type)
            If Not String.IsNullOrEmpty(text) Then field.Add(New XText(text))
        End Sub

        ''' <summary>Text of a value as FieldValuesAsText shows it.</summary>
        Function DisplayText(value As Object) As String
            Select Case True
                Case value Is Nothing : Return ""
                Case TypeOf value Is Date : Return DirectCast(value, Date).ToShortDateString()
                Case TypeOf value Is Boolean : Return If(DirectCast(value, Boolean), "Yes", "No")
                Case TypeOf value Is String() : Return String.Join("; ", DirectCast(value, String()))
                Case TypeOf value Is FieldUrlValue
                    Dim link = DirectCast(value, FieldUrlValue)
                    Return If(String.IsNullOrEmpty(link.Description), If(link.Url, ""), link.Url & ", " & link.Description)
                Case Else : Return Convert.ToString(value, Invariant)
            End Select
        End Function

        ''' <summary>Merges the assigned fields of an item into its list file (Update + ExecuteQuery).</summary>
        Sub WriteItem(item As ListItem)
            Dim list = item.ParentList
            Dim document = OpenList(list)
            Dim element As XElement
            If item.IsNew Then
                If item.Id <= 0 OrElse FindItem(document.Root, item.Id) IsNot Nothing Then
                    item.Context.PendingNewItems.Remove(item)
                    item.Id = NextId(list, document.Root)
                End If
                element = New XElement("Item", New XAttribute("ID", item.Id))
                document.Root.Add(element)
            Else
                element = FindItem(document.Root, item.Id)
                If element Is Nothing Then Throw New ArgumentException("Item does not exist. It may have been deleted by another user.")
            End If
            For Each name In item.Dirty
                If Not String.Equals(name, "ID", IgnoreCase) Then WriteField(element, name, item(name))
            Next
            document.Save(list.FilePath)
            item.IsNew = False
            item.Context.PendingNewItems.Remove(item)
            item.Fill(element, True)
            item.Dirty.Clear()
        End Sub

        ' ---- files and document libraries ----

        ''' <summary>Document library of a server-relative file path ("/sites/X/Lib/..." or "/Lib/...").</summary>
        Function LibraryOf(context As ClientContext, fileUrl As String) As List
            ' Example: "/sites/X/Lib/a/b.txt" gives site "/sites/X" and list "Lib", "/Lib/b.txt"
            ' the root site. The folder name becomes the list title, whereas a SharePoint
            ' library's URL name can differ from its title (Documents lives at Shared Documents);
            ' only "/sites/" marks a site collection, "/teams/" does not.
            Dim parts = fileUrl.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim siteParts = If(parts.Length > 2 AndAlso parts(0).Equals("sites", IgnoreCase), 2, 0)
            If parts.Length < siteParts + 2 Then Throw New ArgumentException("'" & fileUrl & "' is not inside a document library.")
            Dim sitePath = If(siteParts = 0, "", "/" & parts(0) & "/" & parts(1))
            Return New List(context, parts(siteParts), sitePath, If(sitePath = "", "/", sitePath))
        End Function

        ''' <summary>Writes an uploaded file and creates or replaces its item in the library's list file.</summary>
        Sub WriteFile(file As File, content As Byte(), overwrite As Boolean)
            Dim target = LocalPath(file.ServerRelativeUrl)
            ' SharePoint reports this as a ServerException; here it is a plain Exception.
            If System.IO.File.Exists(target) AndAlso Not overwrite Then Throw New Exception("A file with the name '" & file.ServerRelativeUrl & "' already exists.")
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            System.IO.File.WriteAllBytes(target, content)

            Dim item = file.ListItemAllFields
            Dim listFile = item.ParentList.FilePath
            If Not System.IO.File.Exists(listFile) Then
                Directory.CreateDirectory(Path.GetDirectoryName(listFile))
                Call New XDocument(New XElement("List", New XAttribute("Title", item.ParentList.Title))).Save(listFile)
            End If
            Dim document = XDocument.Load(listFile)
            Dim element = document.Root.Elements("Item").FirstOrDefault(Function(e) String.Equals(RawText(e, "FileRef"), file.ServerRelativeUrl, IgnoreCase))
            If element Is Nothing Then
                element = New XElement("Item", New XAttribute("ID", NextId(item.ParentList, document.Root)))
                document.Root.Add(element)
            Else
                element.RemoveNodes()
            End If
            element.SetAttributeValue("FileSystemObjectType", "File")
            WriteField(element, "FileRef", file.ServerRelativeUrl)
            WriteField(element, "FileLeafRef", file.ServerRelativeUrl.Substring(file.ServerRelativeUrl.LastIndexOf("/"c) + 1))
            document.Save(listFile)
            item.Fill(element, True)
        End Sub

        ' ---- CAML ----

        ''' <summary>Raw stored text of a field ("ID" is the item ID); Nothing when absent.</summary>
        Function RawText(item As XElement, name As String) As String
            If String.Equals(name, "ID", IgnoreCase) Then Return Attr(item, "ID")
            Dim field = FindField(item, name)
            If field Is Nothing Then Return Nothing
            If String.Equals(Attr(field, "Type"), "MultiChoice", IgnoreCase) Then Return String.Join("; ", field.Elements("Value").Select(Function(v) v.Value))
            Return field.Value
        End Function

        Function FieldType(item As XElement, name As String) As String
            If String.Equals(name, "ID", IgnoreCase) Then Return "counter"
            Dim field = FindField(item, name)
            Return If(If(field Is Nothing, Nothing, Attr(field, "Type")), "Text").ToLowerInvariant()
        End Function

        ''' <summary>Items selected and ordered by the Where and OrderBy of a CAML view.</summary>
        Function Query(items As IEnumerable(Of XElement), viewXml As String) As IEnumerable(Of XElement)
            Dim result = items.ToList()
            ' Only Where and OrderBy are read: RowLimit, ViewFields and the Scope attribute are
            ' ignored, so every matching item comes back with all its fields.
            If String.IsNullOrWhiteSpace(viewXml) Then Return result
            Dim view = XElement.Parse(viewXml)
            Dim camlQuery = If(view.Name.LocalName = "Query", view, view.Element("Query"))
            If camlQuery Is Nothing Then Return result
            Dim where = camlQuery.Element("Where")
            Dim condition = If(where Is Nothing, Nothing, where.Elements().FirstOrDefault())
            If condition IsNot Nothing Then
                CheckCondition(condition)
                result = result.Where(Function(i) Matches(i, condition)).ToList()
            End If
            Dim orderBy = camlQuery.Element("OrderBy")
            ' Only the first FieldRef of OrderBy is used, unlike SharePoint, which sorts by each
            ' listed field in turn.
            Dim sortField = If(orderBy Is Nothing, Nothing, orderBy.Element("FieldRef"))
            If sortField IsNot Nothing Then
                Dim ascending = Not {"false", "0"}.Contains(If(Attr(sortField, "Ascending"), "").Trim().ToLowerInvariant())
                result = result.OrderBy(Function(i) i, New ItemOrder(Attr(sortField, "Name"), ascending)).ToList()
            End If
            Return result
        End Function

        Private Sub CheckCondition(condition As XElement)
            Select Case condition.Name.LocalName
                Case "And"
                    Dim parts = condition.Elements().ToArray()
                    If parts.Length <> 2 Then Throw New NotSupportedException("CAML <And> needs exactly two conditions.")
                    CheckCondition(parts(0))
                    CheckCondition(parts(1))
                Case "Eq", "BeginsWith"
                Case Else
                    Throw New NotSupportedException("The CAML operator <" & condition.Name.LocalName & "> is not supported by this SharePoint stand-in (only And, Eq, BeginsWith).")
            End Select
        End Sub

        Private Function Matches(item As XElement, condition As XElement) As Boolean
            If condition.Name.LocalName = "And" Then
                Dim parts = condition.Elements().ToArray()
                Return Matches(item, parts(0)) AndAlso Matches(item, parts(1))
            End If
            Dim fieldRef = condition.Element("FieldRef")
            Dim valueElement = condition.Element("Value")
            Dim text = If(fieldRef Is Nothing, Nothing, RawText(item, Attr(fieldRef, "Name")))
            If String.IsNullOrEmpty(text) OrElse valueElement Is Nothing Then Return False
            Dim value = valueElement.Value
            If condition.Name.LocalName = "BeginsWith" Then Return text.StartsWith(value, IgnoreCase)
            Select Case If(Attr(valueElement, "Type"), "Text").ToLowerInvariant()
                Case "number", "integer", "counter"
                    Dim a, b As Double
                    Return Double.TryParse(text.Trim(), NumberStyles.Float, Invariant, a) AndAlso
                        Double.TryParse(value.Trim(), NumberStyles.Float, Invariant, b) AndAlso a = b
                Case "boolean"
                    Dim a, b As Boolean
                    Return TryParseBoolean(text, a) AndAlso TryParseBoolean(value, b) AndAlso a = b
                Case Else
                    Return String.Equals(text, value, IgnoreCase)
            End Select
        End Function

        ''' <summary>OrderBy comparison: empty values first, then typed comparison in the given direction.</summary>
        Private Class ItemOrder
            Implements IComparer(Of XElement)

            Private ReadOnly _name As String
            Private ReadOnly _ascending As Boolean

            Sub New(name As String, ascending As Boolean)
                _name = name
                _ascending = ascending
            End Sub

            Function Compare(x As XElement, y As XElement) As Integer Implements IComparer(Of XElement).Compare
                Dim a = RawText(x, _name), b = RawText(y, _name)
                Dim emptyA = String.IsNullOrEmpty(a), emptyB = String.IsNullOrEmpty(b)
                ' Empty values sort first in both directions, because the direction is applied
                ' only to typed results. Example: values 3, empty and 1 in descending order give
                ' empty, 3, 1.
                If emptyA OrElse emptyB Then Return emptyB.CompareTo(emptyA)
                Dim result = CompareTyped(a, FieldType(x, _name), b, FieldType(y, _name))
                Return If(_ascending, result, -result)
            End Function

            Private Shared Function CompareTyped(a As String, typeA As String, b As String, typeB As String) As Integer
                Dim numeric = {"number", "integer", "counter"}
                If numeric.Contains(typeA) AndAlso numeric.Contains(typeB) Then
                    Dim x, y As Double
                    If Double.TryParse(a.Trim(), NumberStyles.Float, Invariant, x) AndAlso Double.TryParse(b.Trim(), NumberStyles.Float, Invariant, y) Then Return x.CompareTo(y)
                ElseIf typeA = "datetime" AndAlso typeB = "datetime" Then
                    Dim x, y As Date
                    If Date.TryParse(a.Trim(), Invariant, DateTimeStyles.RoundtripKind, x) AndAlso Date.TryParse(b.Trim(), Invariant, DateTimeStyles.RoundtripKind, y) Then Return x.CompareTo(y)
                ElseIf typeA = "boolean" AndAlso typeB = "boolean" Then
                    Dim x, y As Boolean
                    If TryParseBoolean(a, x) AndAlso TryParseBoolean(b, y) Then Return x.CompareTo(y)
                End If
                Return String.Compare(a, b, StringComparison.InvariantCultureIgnoreCase)
            End Function
        End Class

    End Module

End Namespace
