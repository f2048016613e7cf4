''' <summary>
''' Edits the current user's saved database connections, with rows of tblSMDashboardConnection bound
''' to the form's controls through BindingSource1. The user ID and password are not bound; they are
''' decrypted from, and encrypted back into, the row matching both the connection name and
''' DashboardData._gstrUserName. _pstrConnectionName keeps the name a record was loaded under, so
''' lookups, saves and deletes still find the stored row after the name box is edited. Closing,
''' moving rows and New each offer to save unsaved edits through SaveConnection first. The server
''' type choice decides which fields show.
''' </summary>
Public Class Connection
    ''' <summary>
    ''' Copy of the connection table that the form binds to; CurrentItemChanged opens it again from
    ''' the database.
    ''' </summary>
    Private ds As DataSet
    ''' <summary>
    ''' Stored name of the current record. It is used as the key in every Select, so it changes only
    ''' when a row is shown or a save succeeds.
    ''' </summary>
    Private _pstrConnectionName As String
    ''' <summary>
    ''' True only after a SQL Server type is laid out; until then
    ''' cboAuthentication_SelectedIndexChanged leaves the credential boxes alone.
    ''' </summary>
    Dim _blnWinAuth As Boolean = False

    Private Sub Connection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            LookAndFeel.SkinName = DashboardLoad._gstrSkin
            LookAndFeel.UseWindowsXPTheme = DashboardLoad._gblnXPTheme

            ' Only the connection table is opened here. Saves and deletes open "ALL" because they
            ' also touch the panel tables.
            ds = DashboardData.DashboardDatabaseOpen("tblSMDashboardConnection", "")
            BindingSource1.DataSource = ds.Tables("tblSMDashboardConnection")
            BindingNavigator1.BindingSource = BindingSource1

            ' Text bindings write to the row on every change. Timeout has no such mode, and
            ' cboTimeout_TextChanged writes it only when its text is numeric.
            txtConnectionName.DataBindings.Add(New Binding("Text", BindingSource1, "strConnectionName", True, DataSourceUpdateMode.OnPropertyChanged))
            cboServerType.DataBindings.Add(New Binding("Text", BindingSource1, "strDataType", True, DataSourceUpdateMode.OnPropertyChanged))
            cboTimeout.DataBindings.Add(New Binding("Text", BindingSource1, "intTimeout", True))
            txtDSN.DataBindings.Add(New Binding("Text", BindingSource1, "strDSN", True, DataSourceUpdateMode.OnPropertyChanged))
            cboAuthentication.DataBindings.Add(New Binding("Text", BindingSource1, "strAuthentication", True, DataSourceUpdateMode.OnPropertyChanged))
            txtDatabase.DataBindings.Add(New Binding("Text", BindingSource1, "strDatabase", True, DataSourceUpdateMode.OnPropertyChanged))

            ' Starts with the first row's name. The search below replaces it when a connection was
            ' requested.
            _pstrConnectionName = txtConnectionName.Text

            Dim iRow As Integer

            ' Find returns -1 when no row has that name, so the form stays on the first row.
            iRow = BindingSource1.Find("strConnectionName", DashboardLoad._gstrConnection)
            If (iRow > -1) Then
                BindingSource1.Position = iRow
                _pstrConnectionName = DashboardLoad._gstrConnection
            End If

            ' Quotes are doubled for the filter syntax, so a name like O'Neil is matched as
            ' 'O''Neil'. Only the first matching row supplies the credentials.
            For Each drRow As DataRow In ds.Tables("tblSMDashboardConnection").Select("strConnectionName = '" & Replace(_pstrConnectionName, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                txtUserID.Text = Crypto.Decrypt(drRow("strUserID"), 13231)
                txtPassword.Text = Crypto.Decrypt(drRow("strPassword"), 13231)
                Exit For
            Next

            ' Called directly to lay out the form for the loaded row. The authentication call does
            ' nothing yet because _blnWinAuth is still False. The server type handler sets that
            ' flag and calls it again for SQL Server types.
            cboAuthentication_SelectedIndexChanged(Nothing, Nothing)
            cboServerType_SelectedIndexChanged(Nothing, Nothing)

            cboServerType.Focus()
            Dirty.SetDirtyEvent(Me)

            '*** gstrConnection is a public string that contains the connection name to 
            '*** be opened if a user selects Connection Manager from the connection
            '*** combo box.
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub Connection_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Dirty.IsDirty tracks edits not yet saved.
            If Dirty.IsDirty Then
                If MessageBox.Show("Do you want to save your changes to the Connection?", "Save Connection", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    btnSave_ItemClick(Nothing, Nothing)
                End If
            End If
            ' Both shared values are cleared so that the next time the form opens it neither
            ' treats a record as new nor jumps to a stale connection name.
            DashboardData._gblnNewConnection = False
            DashboardLoad._gstrConnection = Nothing
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Offers to save, then reloads the credentials of _pstrConnectionName from freshly opened data
    ''' and clears the dirty flag. CurrentChanged calls it directly when leaving an edited row.
    ''' </summary>
    Private Sub BindingSource1_CurrentItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingSource1.CurrentItemChanged
        Try
            If Dirty.IsDirty Then
                If MessageBox.Show("Do you want to save your changes to the Connection?", "Save Connection", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    btnSave_ItemClick(Nothing, Nothing)
                End If
            End If

            ' Reopened so that the Select sees what SaveConnection may just have written.
            ds = DashboardData.DashboardDatabaseOpen("tblSMDashboardConnection", "")
            For Each drRow As DataRow In ds.Tables("tblSMDashboardConnection").Select("strConnectionName = '" & Replace(_pstrConnectionName, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                txtUserID.Text = Crypto.Decrypt(drRow("strUserID"), 13231)
                txtPassword.Text = Crypto.Decrypt(drRow("strPassword"), 13231)
                Exit For
            Next

            Dirty.IsDirty = False
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub BindingSource1_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BindingSource1.CurrentChanged
        ' Mono raises this before the bound boxes show the new row and without asking about the
        ' edits of the row left, so ask here and show the row first. The text bindings write each
        ' change at once (OnPropertyChanged: Mono never pulls them on a move; the Int32 timeout
        ' only when its text is a number, see cboTimeout_TextChanged, as Mono cannot parse its
        ' empty text), so the row is put in edit mode for Undo.
        If Dirty.IsDirty Then BindingSource1_CurrentItemChanged(Nothing, Nothing)
        ' Pulls the new row's values into every bound control on the tab page. This must happen
        ' before the name box is read below.
        For Each c As Control In XtraTabPage1.Controls
            For Each b As Binding In c.DataBindings
                b.ReadValue()
            Next
        Next
        ' Current is late-bound, so BeginEdit is called on the row view. btnUndo's CancelEdit then
        ' reverts to the values from this point.
        If BindingSource1.Current IsNot Nothing Then BindingSource1.Current.BeginEdit()
        _pstrConnectionName = txtConnectionName.Text
        Dirty.IsDirty = False

    End Sub

    ''' <summary>
    ''' Resets every field to a default stacked layout, 25 pixels apart from y=120, and then hides,
    ''' relabels or moves fields for the selected type. An unlisted type keeps the default layout
    ''' and leaves _blnWinAuth as it was.
    ''' </summary>
    Private Sub cboServerType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboServerType.SelectedIndexChanged
        Try
            txtDSN.Enabled = True
            txtDSN.Visible = True
            txtDSN.Location = New Point(130, 120)

            txtUserID.Enabled = True
            txtUserID.Visible = True
            txtUserID.BackColor = Color.White
            txtUserID.ForeColor = Color.Black
            txtUserID.Location = New Point(130, 145)
            txtPassword.Enabled = True
            txtPassword.Visible = True
            txtPassword.BackColor = Color.White
            txtPassword.Location = New Point(130, 170)

            cboAuthentication.Enabled = True
            cboAuthentication.Visible = True
            cboAuthentication.Location = New Point(130, 195)

            txtDatabase.Enabled = True
            txtDatabase.Visible = True
            txtDatabase.Location = New Point(130, 220)

            txtCustom1.Visible = False

            lbl1.Visible = True
            lbl1.Text = "DSN"
            lbl2.Visible = True
            lbl2.Text = "User ID"
            lbl3.Visible = True
            lbl3.Text = "Password"
            lbl4.Visible = True
            lbl4.Text = "Authentication"
            lbl5.Visible = True
            lbl5.Text = "Database"

            ' XDBC uses only the DSN and credential fields.
            If cboServerType.Text = "XDBC" Then
                lbl4.Visible = False
                lbl5.Visible = False
                cboAuthentication.Visible = False
                txtDatabase.Visible = False
                _blnWinAuth = False
                btnTestConnection.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            ElseIf cboServerType.Text = "MySQL" Then
                lbl1.Text = "Server"
                lbl4.Text = "Database"
                lbl5.Visible = False
                txtDatabase.Location = New Point(130, 195)
                cboAuthentication.Visible = False
                _blnWinAuth = False
                btnTestConnection.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            ElseIf cboServerType.Text = "SQL Server" Or cboServerType.Text = "SQL Server 6.5" Or cboServerType.Text = "Acu4GL SQL" Then
                lbl1.Text = "Server Name"
                lbl2.Text = "Authentication"
                lbl3.Text = "User Name"
                lbl4.Text = "Password"
                cboAuthentication.Location = New Point(130, 145)
                txtUserID.Location = New Point(130, 170)
                txtPassword.Location = New Point(130, 195)
                txtDatabase.Location = New Point(130, 220)
                ' The box reads empty for a record with no database yet, so only then is Windows
                ' Authentication preset. A record with a database keeps its own authentication
                ' choice.
                If txtDatabase.Text = "" Then
                    cboAuthentication.Text = "Windows Authentication"
                End If
                _blnWinAuth = True
                ' Applies the authentication rule now that _blnWinAuth is set, greying out the
                ' credentials if Windows Authentication is chosen.
                cboAuthentication_SelectedIndexChanged(Nothing, Nothing)
                btnTestConnection.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            ElseIf cboServerType.Text = "Oracle" Then
                lbl1.Text = "Data Source, Port"
                lbl4.Visible = False
                lbl5.Visible = False
                cboAuthentication.Visible = False
                txtDatabase.Visible = False
                _blnWinAuth = False
                btnTestConnection.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            ElseIf cboServerType.Text = "DB2" Then
                lbl1.Text = "Server"
                lbl4.Text = "Database"
                lbl5.Text = "Schema Name"
                ' lbl5 gets a DB2 label but stays hidden, as in the MySQL case.
                lbl5.Visible = False
                txtDatabase.Location = New Point(130, 195)
                cboAuthentication.Visible = False
                _blnWinAuth = False
                btnTestConnection.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            ElseIf cboServerType.Text = "MS Access" Then
                lbl1.Text = "Database"
                lbl2.Visible = False
                lbl3.Visible = False
                lbl4.Visible = False
                lbl5.Visible = False
                txtDatabase.Location = New Point(130, 120)
                cboAuthentication.Visible = False
                txtUserID.Visible = False
                txtPassword.Visible = False
                _blnWinAuth = False
                btnTestConnection.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            ElseIf cboServerType.Text = "Sample" Then
                lbl1.Visible = False
                lbl2.Visible = False
                lbl3.Visible = False
                lbl4.Visible = False
                lbl5.Visible = False
                txtDSN.Visible = False
                txtUserID.Visible = False
                txtPassword.Visible = False
                cboAuthentication.Visible = False
                txtDatabase.Visible = False
                _blnWinAuth = False
                ' The Sample type hides every field and the test button as well.
                btnTestConnection.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub cboAuthentication_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAuthentication.SelectedIndexChanged
        Try
            ' Only SQL Server types use the authentication choice; other types keep the enabled
            ' state set by the server type handler.
            If _blnWinAuth Then
                If cboAuthentication.Text = "Windows Authentication" Then
                    txtUserID.Enabled = False
                    txtUserID.BackColor = Color.Transparent
                    txtUserID.ForeColor = Color.DimGray
                    txtPassword.Enabled = False
                    txtPassword.BackColor = Color.Transparent
                Else
                    txtUserID.Enabled = True
                    txtUserID.BackColor = Color.White
                    txtUserID.ForeColor = Color.Black
                    txtPassword.Enabled = True
                    txtPassword.BackColor = Color.White
                End If
            End If
        Catch ex As Exception
            Console.Write(String.Format("Error: {0}{1}{2}", ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Validates the form, writes it into the stored data and saves all tables together. Returns
    ''' True on success and False when validation fails or an exception is reported. Both btnSave
    ''' and btnTestConnection use the result.
    ''' </summary>
    Public Function SaveConnection() As Boolean
        Dim ds As DataSet
        Dim dt As DataTable
        Dim drChanges As DataRow
        Try
            If txtConnectionName.Text = "" Then
                Beep()
                MsgBox("You must enter a Connection Name before you can save the Connection.", MsgBoxStyle.OkOnly, "Connection Name Required")
                Return False
            ElseIf cboServerType.Text = "SQL Server" Or cboServerType.Text = "SQL Server 6.5" Or cboServerType.Text = "MySQL" Or cboServerType.Text = "Acu4GL SQL" Then
                If txtDatabase.Text = "" Then
                    Beep()
                    MsgBox("You must enter a Database Name before you can save the Connection.", MsgBoxStyle.OkOnly, "Database Name Required")
                    Return False
                End If
            End If

            ' All tables are opened so that connection and panel rows can be changed and saved in
            ' one DashboardDatabaseSave call.
            ds = DashboardData.DashboardDatabaseOpen("ALL", "")
            dt = ds.Tables("tblSMDashboardConnection")

            If Not DashboardData._gblnNewConnection Then
                ' The row is found by its stored name, not the edited text, so renaming updates
                ' the existing row instead of missing it. Only the first match is changed.
                For Each drChanges In ds.Tables("tblSMDashboardConnection").Select("strConnectionName = '" & Replace(_pstrConnectionName, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                    drChanges("strConnectionName") = txtConnectionName.Text
                    drChanges("strDataType") = cboServerType.Text
                    ' The timeout text is converted to the column's type on assignment.
                    ' Non-numeric text throws and is reported by the catch block.
                    drChanges("intTimeout") = cboTimeout.Text
                    drChanges("strDSN") = txtDSN.Text
                    drChanges("strAuthentication") = cboAuthentication.Text
                    ' An empty user ID is stored as an empty string instead of being encrypted, so
                    ' it decrypts back to nothing.
                    If txtUserID.Text.Length > 0 Then
                        drChanges("strUserID") = Crypto.Encrypt(txtUserID.Text, 13231)
                    Else
                        drChanges("strUserID") = ""
                    End If

                    If txtPassword.Text.Length > 0 Then
                        drChanges("strPassword") = Crypto.Encrypt(txtPassword.Text, 13231)
                    Else
                        drChanges("strPassword") = ""
                    End If

                    drChanges("strDatabase") = txtDatabase.Text
                    drChanges("strUserName") = DashboardData._gstrUserName
                    Exit For
                Next

                ' Panels that refer to the old name are renamed too, so they stay linked to this
                ' connection after a rename.
                For Each drChanges In ds.Tables("tblSMDashboardPanel").Select("strConnectionName = '" & Replace(_pstrConnectionName, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                    drChanges("strConnectionName") = txtConnectionName.Text
                Next
                ' Later saves must find the row by its new name.
                _pstrConnectionName = txtConnectionName.Text

            Else
                ' A new record is added to the freshly opened table, not taken from the bound row
                ' that btnNew added.
                Dim drNew As DataRow
                drNew = dt.NewRow()
                drNew("strConnectionName") = txtConnectionName.Text
                drNew("strDataType") = cboServerType.Text
                drNew("intTimeout") = cboTimeout.Text
                drNew("strDSN") = txtDSN.Text
                drNew("strAuthentication") = cboAuthentication.Text
                drNew("strUserID") = Crypto.Encrypt(txtUserID.Text, 13231)
                drNew("strPassword") = Crypto.Encrypt(txtPassword.Text, 13231)
                drNew("strDatabase") = txtDatabase.Text
                drNew("strUserName") = DashboardData._gstrUserName
                dt.Rows.Add(drNew)
                _pstrConnectionName = txtConnectionName.Text
                ' Cleared so that the next save updates this row instead of adding a duplicate.
                DashboardData._gblnNewConnection = False
            End If

            DashboardData.DashboardDatabaseSave(ds, "ALL")
            Dirty.IsDirty = False
            ' Any open DashboardSetting form reloads through a late-bound call, so it sees the
            ' saved connection.
            For Each objForm As Object In My.Application.OpenForms
                If objForm.Name Is "DashboardSetting" Then
                    objForm.DashboardSetting_Load(Nothing, Nothing)
                End If
            Next
            Return True
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
            MsgBox("There was an error saving the Connection." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "Error Saving Connection")
            Return False
        End Try

    End Function

    Private Sub btnTestConnection_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTestConnection.ItemClick
        Try
            ' The connection is saved first because TestConnection is given only the name and
            ' works from the stored record.
            If (SaveConnection()) Then
                Cursor = Cursors.WaitCursor
                DashboardData.TestConnection(txtConnectionName.Text, "", True)
                Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub btnSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        SaveConnection()
    End Sub

    Private Sub btnClose_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClose.ItemClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Offers to save, marks the next save as an insert, and starts a blank bound row with default
    ''' values.
    ''' </summary>
    Private Sub btnNew_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNew.ItemClick
        If Dirty.IsDirty Then
            If MessageBox.Show("Do you want to save your changes to the Connection?", "Save Connection", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                btnSave_ItemClick(Nothing, Nothing)
            End If
        End If

        DashboardData._gblnNewConnection = True
        ' AddNew appends a blank row. MoveLast makes sure it is current, which runs CurrentChanged
        ' and clears the dirty flag.
        BindingSource1.AddNew()
        BindingSource1.MoveLast()

        ' Setting the type runs the layout handler for XDBC. The credentials are cleared by hand
        ' because they are not bound.
        cboServerType.Text = "XDBC"
        cboTimeout.Text = "30"
        txtUserID.Text = ""
        txtPassword.Text = ""
        txtConnectionName.Focus()
    End Sub

    Private Sub cboTimeout_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTimeout.TextChanged
        ' The timeout is written to the row only when it parses as a number, so an empty or partly
        ' typed value is never pushed. The count check skips the write before Load has added the
        ' binding.
        If IsNumeric(cboTimeout.Text) AndAlso cboTimeout.DataBindings.Count > 0 Then cboTimeout.DataBindings(0).WriteValue()
    End Sub

    Private Sub btnUndo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUndo.ItemClick
        ' Reverts the bound fields to the values captured by BeginEdit in CurrentChanged. The
        ' unbound user ID and password are not reverted.
        BindingSource1.CancelEdit()
    End Sub

    Private Sub btnDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDelete.ItemClick
        Beep()
        ' Button2 is the default, so pressing Enter answers No.
        If MessageBox.Show("You are about to delete the selected panel.", "Delete Panel", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Dim ds As DataSet
            Try
                ds = DashboardData.DashboardDatabaseOpen("ALL", "")
                ' Deletion is refused if any panel on this connection still has a
                ' tblSMDashboardPanelUser row for the current user. The first such match shows the
                ' message and leaves the handler.
                For Each drChanges As DataRow In ds.Tables("tblSMDashboardPanel").Select("strConnectionName = '" & Replace(_pstrConnectionName, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                    For Each drPanel As DataRow In ds.Tables("tblSMDashboardPanelUser").Select("strPanelName = '" & Replace(drChanges("strPanelName").ToString, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                        Beep()
                        MsgBox("You cannot delete this connection because there are panels that still use this connection." & vbNewLine & vbNewLine & "You need to remove this connection from all your panels before you can delete it.", MsgBoxStyle.OkOnly, "Delete Error")
                        Exit Sub
                    Next
                Next

                ' Only the first stored row with this name and user is deleted from the freshly
                ' opened data.
                For Each drChanges As DataRow In ds.Tables("tblSMDashboardConnection").Select("strConnectionName = '" & Replace(_pstrConnectionName, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                    drChanges.Delete()
                    Exit For
                Next
                ' The bound copy is removed separately so that the form's list matches the saved
                ' data without reopening it.
                BindingSource1.RemoveCurrent()
                DashboardData.DashboardDatabaseSave(ds, "ALL")
                Dirty.IsDirty = False
            Catch ex As Exception
                Log.UpdateLog(ex.Message, "")
            End Try
        End If
    End Sub
End Class
