' Shared helpers for a WinForms client that calls a web API and shows the results. GetResponse is
' the central call: it sends the shared token as the Authorization header, and it either posts the
' object as a JSON body or flattens its properties into a query string through GetUrlFromObject.
' GetPathToDownload is built on GetResponse, and DownloadFiles writes a response's bytes to disk.
' The remaining methods turn results into a DataTable, error text, file names, grid cell text or a
' wait cursor. UToken must be set before any request, because every request reads the token.
Imports System.ComponentModel
Imports System.Reflection
Imports System.Net.Http
Imports System.Text
Imports System.Web
Imports System.Windows.Forms
Imports System.IO
Imports System.IO.Compression
Imports Newtonsoft.Json
Imports AsyncMethods

Public Class Helpers
   ''' <summary>
   ''' Shared across all Helpers instances, so one sign-in token serves every request.
   ''' </summary>
   Private Shared token As String

   Public Shared Property UToken As String
      Get
         Return token
      End Get
      Set(ByVal value As String)
         token = Value
      End Set
   End Property

   ''' <summary>
   ''' Appends "name=value" pairs straight after strEndpoint with no separator, so the endpoint must
   ''' already end in "?". For example, properties A=5 and B=Nothing give g_address + "X?" + "A=5",
   ''' because null properties are skipped. Values are URL-encoded but names are not. Any reflection
   ''' failure falls back to the bare URL.
   ''' </summary>
   Public Function GetUrlFromObject(Of T)(obj As Object, strEndpoint As String) As String
      Dim submitEndpoint = g_address + strEndpoint
      Try
         If obj Is Nothing Then Return submitEndpoint
         Dim properties = obj.[GetType]().GetProperties()
         Dim values As New List(Of String)()
         For Each info As PropertyInfo In properties
            Dim value = info.GetValue(obj, Nothing)
            If value Is Nothing Then Continue For
            values.Add(info.Name + "=" + HttpUtility.UrlEncode(info.GetValue(obj, Nothing).ToString()))
         Next
         Return submitEndpoint + String.Join("&", values)
      Catch ex As Exception
         Return submitEndpoint
      End Try
   End Function

   ''' <summary>
   ''' Builds one column per public property of T, in descriptor order, and one row per list item.
   ''' </summary>
   Public Shared Function ConvertToDataTable(Of T)(list As IList(Of T), obj As String) As DataTable
      Try
         Dim properties As PropertyDescriptorCollection = TypeDescriptor.GetProperties(GetType(T))
         Dim table As New DataTable()
         For i As Integer = 0 To properties.Count - 1
            Dim prop As PropertyDescriptor = properties(i)
            ' DataTable columns cannot be Nullable(Of X), so a column of type Integer? is created
            ' as Integer. A null value is then stored as DBNull.
            If prop.PropertyType.IsGenericType AndAlso prop.PropertyType.GetGenericTypeDefinition() = GetType(Nullable(Of )) Then
               table.Columns.Add(prop.Name, prop.PropertyType.GetGenericArguments()(0))
            Else
               table.Columns.Add(prop.Name, prop.PropertyType)
            End If
         Next

         ' One buffer is reused for every row, because Rows.Add copies the values into the new
         ' row.
         Dim values As Object() = New Object(properties.Count - 1) {}
         For Each item As T In list
            For i As Integer = 0 To values.Length - 1
               values(i) = properties(i).GetValue(item)
            Next

            table.Rows.Add(values)
         Next

         ' For "Modules" the three columns must exist. If one is missing, Remove throws and the
         ' whole call returns Nothing.
         Select Case obj
            Case "Modules"
               table.Columns.Remove("system_name")
               table.Columns.Remove("object_type")
               table.Columns.Remove("display_name")

         End Select
         Return table
      Catch ex As Exception
         Return Nothing
      End Try
   End Function

   ''' <summary>
   ''' Removing every bracket lets a body that is a one-element JSON array deserialize as a single
   ''' ResponseModel. It also removes brackets inside the error strings themselves.
   ''' </summary>
   Public Function GetErrorMessage(Response As WebRequest.Response) As String
      Try
         Dim jsonResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of ResponseModel)(Response.Body.Replace("[", "").Replace("]", ""))
         Dim errorMessages As String = ""
         Dim lastMessage As String = ""
         If jsonResponse IsNot Nothing Then
            If jsonResponse.errors IsNot Nothing Then
               ' Only the username and password errors are collected. They are joined with a
               ' leading space, so a password-only error begins with " ".
               If Not String.IsNullOrEmpty(jsonResponse.errors.username) Then errorMessages += jsonResponse.errors.username
               If Not String.IsNullOrEmpty(jsonResponse.errors.password) Then errorMessages += " " + jsonResponse.errors.password
               lastMessage = $"
                    Status: {CInt(Response.Result.StatusCode)} - {Response.Result.StatusDescription}
                    Title: {jsonResponse.title}
                    Errors: {errorMessages}"
               Return lastMessage
            End If
            ' When there is no errors object, the original body is read again as an authentication
            ' reply and its message is used. The title still comes from the first parse.
            Dim jsonAuthenticate = Newtonsoft.Json.JsonConvert.DeserializeObject(Of AuthenticateModel)(Response.Body)
            errorMessages += jsonAuthenticate.message
            lastMessage = $"
                    Status: {CInt(Response.Result.StatusCode)} - {Response.Result.StatusDescription}
                    Title: {jsonResponse.title}
                    Errors: {errorMessages}"
         Else
            lastMessage = "Internal server error!"
         End If
         Return lastMessage
      Catch ex As Exception
         Return ""
      End Try
   End Function

   Public Function AccessIsDenied(response As String) As Boolean
      If response.Contains("Token Validation Has Failed") Then
         Return True
      End If
      Return False
   End Function

   ''' <summary>
   ''' Example: header `attachment; filename="report.zip"` loses "attachment;", is trimmed, and
   ''' loses "filename=" and ".zip". The quotes then become spaces and a final trim gives "report".
   ''' With no header, the caller's name is used.
   ''' </summary>
   Public Function GetFileName(fileName As String, headerResponse As String) As String
      If String.IsNullOrEmpty(headerResponse) Then Return fileName
      Return headerResponse.Replace("attachment;", "").Trim().Replace("filename=", "").Replace(".zip", "").Replace(Chr(34), " ").Trim()
   End Function

   ''' <summary>
   ''' Attaches the menu to the grid on every click. Row-header or out-of-range clicks give "", and
   ''' exceptions from a column index of -1 are swallowed.
   ''' </summary>
   Public Function GetCopyCellGrid(sender As Object, e As DataGridViewCellMouseEventArgs, ContextMenuStrip As ContextMenuStrip) As String
      Dim copyCell As String = ""
      Try
         Dim dgv = TryCast(sender, DataGridView)
         dgv.ContextMenuStrip = ContextMenuStrip
         If e.RowIndex < 0 Then Return ""
         ' Moving the current cell on right-click makes the context menu act on the clicked cell,
         ' not the one selected before.
         If e.Button = MouseButtons.Right Then
            dgv.CurrentCell = dgv.Rows(e.RowIndex).Cells(e.ColumnIndex)
         End If
         If dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value IsNot Nothing Then
            copyCell = dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString()
         End If
      Catch ex As Exception
      End Try

      Return copyCell
   End Function

   ''' <summary>
   ''' Invoke marshals the cursor change to the control's UI thread, so background tasks can call
   ''' this. The control's handle must already exist.
   ''' </summary>
   Sub ShowLoading(show As Boolean, control As Control)
      If show Then
         control.Invoke(New MethodInvoker(Sub() control.Cursor = Cursors.WaitCursor))
      Else
         control.Invoke(New MethodInvoker(Sub() control.Cursor = Cursors.Default))
      End If
   End Sub

   ''' <summary>
   ''' Does nothing when the response has no bytes or the cleaned path is empty. Otherwise the
   ''' directory is created if needed.
   ''' </summary>
   Public Async Function DownloadFiles(fileName As String, response As WebRequest.Response, Optional unzip As Boolean = True, Optional path As String = "") As Task
      If response.Bytes.Length > 0 Then
         ' VB strings have no escapes, so "\\" is two real backslashes, and doubled separators
         ' collapse to one.
         path = path.Replace("\\", "\").Replace(Chr(34), " ").Trim()
         If String.IsNullOrEmpty(path) Then
            Return
         End If

         Dim IsExists As Boolean = Directory.Exists(path)

         If Not IsExists Then
            Directory.CreateDirectory(path)
         End If

         ' The extension comes from the content type. For example, "application/zip; charset=x"
         ' splits to "application/zip" and then "zip", giving "fileName.zip".
         Dim fileExtension As String = response.Result.ContentType.Split(";"c)(0).Trim().Split("/"c).Last()
         Dim file As New FileInfo(System.IO.Path.Combine(path, String.Format("{0}.{1}", fileName, fileExtension)))

         ' An existing file is deleted first, because OpenWrite would leave trailing bytes of a
         ' longer old file.
         If file.Exists Then
            file.Delete()
         End If

         Using mem As Stream = New MemoryStream(response.Bytes)

            Using fs = file.OpenWrite()
               Await mem.CopyToAsync(fs)
            End Using

         End Using

         If Not unzip Then
            Try
               Using zipFile As IO.Compression.ZipArchive = IO.Compression.ZipFile.OpenRead(file.FullName)
                  Dim basePath As String = System.IO.Path.GetFullPath(path)
                  ' The trailing separator stops "C:\out" from matching a prefix of
                  ' "C:\outside\..." in the check below.
                  If Not basePath.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) Then
                     basePath &= System.IO.Path.DirectorySeparatorChar
                  End If
                  For Each zipEntry As IO.Compression.ZipArchiveEntry In zipFile.Entries
                     'overwrite
                     Dim entryOutputPath As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(path, zipEntry.FullName))
                     ' Entries whose resolved path falls outside the target folder, for example
                     ' through "..\" segments, are skipped.
                     If Not entryOutputPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) Then
                        Continue For
                     End If
                     System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(entryOutputPath))
                     ' Directory entries have an empty Name. Only their folder is created.
                     If String.IsNullOrEmpty(zipEntry.Name) Then
                        Continue For
                     End If
                     Dim fi As New FileInfo(entryOutputPath)

                     If fi.Exists Then
                        fi.Delete()
                     End If

                     zipEntry.ExtractToFile(entryOutputPath)
                  Next
                  zipFile.Dispose()
               End Using

               ' The downloaded archive is removed after extraction. Any extraction error is
               ' swallowed, and in that case the archive stays on disk.
               file.Delete()
            Catch ex As Exception
            End Try
         End If
      End If
   End Function

   Public Async Function GetPathToDownload(objetId As Long) As Task(Of String)
      Try
         Dim ObjectFileId = New Filters(Of Long)(objetId)
         Dim response As WebRequest.Response = Await GetResponse(Of Object)(ObjectFileId, "File/FilePath?", "Get", False)

         ' The body is returned only on HTTP 200. Any other status, a missing body or an exception
         ' gives "".
         If Not response.Body Is Nothing AndAlso response.Result.StatusCode = System.Net.HttpStatusCode.OK Then
            Return response.Body
         End If
         Return ""
      Catch ex As Exception
         Return ""
      End Try
   End Function

   ''' <summary>
   ''' Returns Nothing if anything in the non-form path throws, so callers must check before reading
   ''' Body.
   ''' </summary>
   Public Async Function GetResponse(Of T)(obj As Object, endpoint As String, Optional type As String = "", Optional isFormBody As Boolean = False) As Task(Of WebRequest.Response)
      Try
         Dim options As New WebRequest.Options()
         options.Headers = New System.Net.WebHeaderCollection() From {
               {"Authorization", token}
         }

         ' Form-body mode posts obj as indented JSON. On success, only ResultInsert is filled and
         ' Body is left unset. A failed status or an exception returns an empty Response.
         If isFormBody Then
            Dim submitEndpoint = GetUrlFromObject(Of Object)(Nothing, endpoint)
            Try
               Using Client = New HttpClient()
                  Client.DefaultRequestHeaders.Add("Authorization", token)

                  Dim formattingJson As JsonSerializerSettings = New JsonSerializerSettings() With {
                     .Formatting = Newtonsoft.Json.Formatting.Indented,
                      .Converters = New List(Of JsonConverter)() From {
                        New JsonSerializerConverter()
                     }
                  }

                  Dim json = Newtonsoft.Json.JsonConvert.SerializeObject(obj, formattingJson)
                  Dim result = Await Client.PostAsync(submitEndpoint, New StringContent(json, Encoding.UTF8, "application/json"))

                  If result.IsSuccessStatusCode Then
                     Dim response As New WebRequest.Response()
                     response.ResultInsert = result
                     Return response
                  End If
               End Using
            Catch ex As Exception
            End Try
            Return New WebRequest.Response()
         End If

         Dim submitEndpointUrl = GetUrlFromObject(Of Object)(obj, endpoint)
         Dim response2 As New WebRequest.Response()

         ' The match on "Post" is case-sensitive, so any other type value, including "", sends a
         ' GET.
         If type = "Post" Then
            response2 = Await WebRequest.PostAsync(submitEndpointUrl, options)
         Else
            response2 = Await WebRequest.GetAsync(submitEndpointUrl, options)
         End If

         If response2 IsNot Nothing Then

            If response2.Body IsNot Nothing Then
               AccessIsDenied(response2.Body)

            End If
         End If

         Return response2
      Catch ex As Exception
         Return Nothing
      End Try
   End Function
End Class
