Imports Devart.Data.SQLite

Namespace BookmarksTableAdapters

    ''' <summary>
    ''' Reads and writes peek_bookmarks on the model of dtaPeek_Folders. Insert takes the columns in
    ''' table order; Update takes web_site_location before web_site_icon, as UpdateBookmark passes them.
    ''' </summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>
    Public Class dtaPeek_Bookmarks
        Inherits Global.System.ComponentModel.Component

        Private Shared ReadOnly InsertColumns() As String = {"bookmark_name", "bookmark_type", "browser_id", "computer_name", "count_visited", "country_id", "date_created", _
            "date_last_access", "date_last_notification", "date_last_updated", "date_last_visited", _
            "date_last_write", "do_not_notify", "do_not_sync", "do_not_update", "file_name", "folder_id", _
            "html_changed_percent", "is_updated", "mhtlm_capture_started", "notes", "notify_changed_percent", _
            "notify_user_text_changed", "page_is_dead", "page_req_security", "page_soft_error", "schedule", _
            "security_domain", "security_password", "security_user_name", "star_rating", "syncd_with_account", _
            "synced", "title", "type_filter", "type_id", "type_name", "type_rank", "url", "use_ie_web_archive", _
            "web_site", "web_site_icon", "web_site_location"}
        Private Shared ReadOnly UpdateColumns() As String = {"bookmark_name", "bookmark_type", "browser_id", "computer_name", "count_visited", "country_id", "date_created", _
            "date_last_access", "date_last_notification", "date_last_updated", "date_last_visited", _
            "date_last_write", "do_not_notify", "do_not_sync", "do_not_update", "file_name", "folder_id", _
            "html_changed_percent", "is_updated", "mhtlm_capture_started", "notes", "notify_changed_percent", _
            "notify_user_text_changed", "page_is_dead", "page_req_security", "page_soft_error", "schedule", _
            "security_domain", "security_password", "security_user_name", "star_rating", "syncd_with_account", _
            "synced", "title", "type_filter", "type_id", "type_name", "type_rank", "url", "use_ie_web_archive", _
            "web_site", "web_site_location", "web_site_icon"}
        Private Shared ReadOnly Columns As New Bookmarks.peek_bookmarksDataTable
        Private _adapter As SQLiteDataAdapter
        Private _connection As SQLiteConnection

        Protected Friend ReadOnly Property Adapter() As SQLiteDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter()
                End If
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As SQLiteConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me._connection = New SQLiteConnection(Global.SolroRa.PeekABoo.Data.My.MySettings.Default.Peek_A_BooConnectionString)
                End If
                Return Me._connection
            End Get
            Set(ByVal value As SQLiteConnection)
                Me._connection = value
                For Each cmd As SQLiteCommand In New SQLiteCommand() {Me.Adapter.SelectCommand, Me.Adapter.InsertCommand, Me.Adapter.UpdateCommand, Me.Adapter.DeleteCommand}
                    cmd.Connection = value
                Next
            End Set
        End Property

        Private Sub InitAdapter()
            Me._adapter = New SQLiteDataAdapter()
            Dim tableMapping As New Global.System.Data.Common.DataTableMapping("Table", "peek_bookmarks")
            For Each col As Global.System.Data.DataColumn In Columns.Columns
                tableMapping.ColumnMappings.Add(col.ColumnName, col.ColumnName)
            Next
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.SelectCommand = NewCommand("SELECT bookmark_id, " & String.Join(", ", InsertColumns) & " FROM peek_bookmarks", New String() {}, False)
            Me._adapter.DeleteCommand = NewCommand("DELETE FROM peek_bookmarks WHERE (bookmark_id = @Original_bookmark_id)", New String() {}, True)
            Me._adapter.InsertCommand = NewCommand(String.Format("INSERT INTO peek_bookmarks ({0}) VALUES (@{1})", String.Join(", ", InsertColumns), String.Join(", @", InsertColumns)), InsertColumns, False)
            Me._adapter.UpdateCommand = NewCommand("UPDATE peek_bookmarks SET " & String.Join(", ", From c In UpdateColumns Select c & " = @" & c) & " WHERE (bookmark_id = @Original_bookmark_id)", UpdateColumns, True)
            For Each cmd As SQLiteCommand In New SQLiteCommand() {Me._adapter.SelectCommand, Me._adapter.InsertCommand, Me._adapter.UpdateCommand, Me._adapter.DeleteCommand}
                cmd.Connection = Me.Connection
            Next
        End Sub

        ''' <summary>
        ''' One parameter per column, typed from the DataSet column, then the original key when asked.
        ''' </summary>
        Private Shared Function NewCommand(ByVal sql As String, ByVal paramColumns() As String, ByVal withOriginalKey As Boolean) As SQLiteCommand
            Dim cmd As New SQLiteCommand(sql)
            For Each c As String In paramColumns
                cmd.Parameters.Add(NewParameter("@" & c, c, Global.System.Data.DataRowVersion.Current))
            Next
            If withOriginalKey Then cmd.Parameters.Add(NewParameter("@Original_bookmark_id", "bookmark_id", Global.System.Data.DataRowVersion.Original))
            Return cmd
        End Function

        Private Shared Function NewParameter(ByVal name As String, ByVal column As String, ByVal version As Global.System.Data.DataRowVersion) As SQLiteParameter
            Dim param As New SQLiteParameter()
            param.ParameterName = name
            param.SourceColumn = column
            param.SourceVersion = version
            Select Case Columns.Columns(column).DataType.Name
                Case "Int64"
                    param.DbType = Global.System.Data.DbType.Int64
                Case "Boolean"
                    param.DbType = Global.System.Data.DbType.Boolean
                Case "DateTime"
                    param.DbType = Global.System.Data.DbType.DateTime
                Case "Double"
                    param.DbType = Global.System.Data.DbType.Decimal
                Case "Byte[]"
                    param.DbType = Global.System.Data.DbType.Binary
                Case Else
                    param.DbType = Global.System.Data.DbType.String
            End Select
            Return param
        End Function

        ''' <summary>
        ''' Sets the parameters in order (Nothing as DBNull) and runs the command, opening the connection
        ''' only for the call when it was closed.
        ''' </summary>
        Private Shared Function Execute(ByVal cmd As SQLiteCommand, ByVal values() As Object) As Integer
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters(i).Value = If(values(i), Global.System.DBNull.Value)
            Next
            Dim previousConnectionState As Global.System.Data.ConnectionState = cmd.Connection.State
            If (previousConnectionState And Global.System.Data.ConnectionState.Open) <> Global.System.Data.ConnectionState.Open Then
                cmd.Connection.Open()
            End If
            Try
                Return cmd.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    cmd.Connection.Close()
                End If
            End Try
        End Function

        Public Overloads Overridable Function Update(ByVal dataTable As Bookmarks.peek_bookmarksDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Delete(ByVal Original_bookmark_id As Long) As Integer
            Return Execute(Me.Adapter.DeleteCommand, New Object() {Original_bookmark_id})
        End Function

        Public Overloads Overridable Function Insert(ByVal bookmark_name As String, ByVal bookmark_type As Long, ByVal browser_id As Global.System.Nullable(Of Long), _
                ByVal computer_name As String, ByVal count_visited As Long, _
                ByVal country_id As Global.System.Nullable(Of Long), _
                ByVal date_created As Global.System.Nullable(Of Date), _
                ByVal date_last_access As Global.System.Nullable(Of Date), _
                ByVal date_last_notification As Global.System.Nullable(Of Date), _
                ByVal date_last_updated As Global.System.Nullable(Of Date), _
                ByVal date_last_visited As Global.System.Nullable(Of Date), _
                ByVal date_last_write As Global.System.Nullable(Of Date), ByVal do_not_notify As Boolean, _
                ByVal do_not_sync As Boolean, ByVal do_not_update As Boolean, ByVal file_name As String, _
                ByVal folder_id As Long, ByVal html_changed_percent As Decimal, ByVal is_updated As Boolean, _
                ByVal mhtlm_capture_started As Boolean, ByVal notes As String, _
                ByVal notify_changed_percent As Global.System.Nullable(Of Long), _
                ByVal notify_user_text_changed As Boolean, ByVal page_is_dead As Boolean, _
                ByVal page_req_security As Boolean, ByVal page_soft_error As Boolean, ByVal schedule As String, _
                ByVal security_domain As String, ByVal security_password As String, _
                ByVal security_user_name As String, ByVal star_rating As Global.System.Nullable(Of Long), _
                ByVal syncd_with_account As Global.System.Nullable(Of Boolean), _
                ByVal synced As Global.System.Nullable(Of Boolean), ByVal title As String, _
                ByVal type_filter As String, ByVal type_id As Global.System.Nullable(Of Long), _
                ByVal type_name As String, ByVal type_rank As Global.System.Nullable(Of Long), _
                ByVal url As String, ByVal use_ie_web_archive As Boolean, ByVal web_site As String, _
                ByVal web_site_icon As Byte(), ByVal web_site_location As String) As Integer
            Return Execute(Me.Adapter.InsertCommand, New Object() {bookmark_name, bookmark_type, browser_id, computer_name, count_visited, country_id, date_created, _
                date_last_access, date_last_notification, date_last_updated, date_last_visited, date_last_write, _
                do_not_notify, do_not_sync, do_not_update, file_name, folder_id, html_changed_percent, _
                is_updated, mhtlm_capture_started, notes, notify_changed_percent, notify_user_text_changed, _
                page_is_dead, page_req_security, page_soft_error, schedule, security_domain, security_password, _
                security_user_name, star_rating, syncd_with_account, synced, title, type_filter, type_id, _
                type_name, type_rank, url, use_ie_web_archive, web_site, web_site_icon, web_site_location})
        End Function

        Public Overloads Overridable Function Update(ByVal bookmark_name As String, ByVal bookmark_type As Long, ByVal browser_id As Global.System.Nullable(Of Long), _
                ByVal computer_name As String, ByVal count_visited As Long, _
                ByVal country_id As Global.System.Nullable(Of Long), _
                ByVal date_created As Global.System.Nullable(Of Date), _
                ByVal date_last_access As Global.System.Nullable(Of Date), _
                ByVal date_last_notification As Global.System.Nullable(Of Date), _
                ByVal date_last_updated As Global.System.Nullable(Of Date), _
                ByVal date_last_visited As Global.System.Nullable(Of Date), _
                ByVal date_last_write As Global.System.Nullable(Of Date), ByVal do_not_notify As Boolean, _
                ByVal do_not_sync As Boolean, ByVal do_not_update As Boolean, ByVal file_name As String, _
                ByVal folder_id As Long, ByVal html_changed_percent As Decimal, ByVal is_updated As Boolean, _
                ByVal mhtlm_capture_started As Boolean, ByVal notes As String, _
                ByVal notify_changed_percent As Global.System.Nullable(Of Long), _
                ByVal notify_user_text_changed As Boolean, ByVal page_is_dead As Boolean, _
                ByVal page_req_security As Boolean, ByVal page_soft_error As Boolean, ByVal schedule As String, _
                ByVal security_domain As String, ByVal security_password As String, _
                ByVal security_user_name As String, ByVal star_rating As Global.System.Nullable(Of Long), _
                ByVal syncd_with_account As Global.System.Nullable(Of Boolean), _
                ByVal synced As Global.System.Nullable(Of Boolean), ByVal title As String, _
                ByVal type_filter As String, ByVal type_id As Global.System.Nullable(Of Long), _
                ByVal type_name As String, ByVal type_rank As Global.System.Nullable(Of Long), _
                ByVal url As String, ByVal use_ie_web_archive As Boolean, ByVal web_site As String, _
                ByVal web_site_location As String, ByVal web_site_icon As Byte(), _
                ByVal Original_bookmark_id As Long) As Integer
            Return Execute(Me.Adapter.UpdateCommand, New Object() {bookmark_name, bookmark_type, browser_id, computer_name, count_visited, country_id, date_created, _
                date_last_access, date_last_notification, date_last_updated, date_last_visited, date_last_write, _
                do_not_notify, do_not_sync, do_not_update, file_name, folder_id, html_changed_percent, _
                is_updated, mhtlm_capture_started, notes, notify_changed_percent, notify_user_text_changed, _
                page_is_dead, page_req_security, page_soft_error, schedule, security_domain, security_password, _
                security_user_name, star_rating, syncd_with_account, synced, title, type_filter, type_id, _
                type_name, type_rank, url, use_ie_web_archive, web_site, web_site_location, web_site_icon, _
                Original_bookmark_id})
        End Function
    End Class

End Namespace
