' Maintains point-of-sale records for the company and branch: a tree lists the points, and
' selecting one loads its fields through the point-number box. The New and Update buttons set Opr,
' which decides whether Save adds or updates through PointOfSales, and each successful save is
' then copied to a remote server. EnableControls and DisableControls switch the form between edit
' mode and view mode by enabling fields and toolbar buttons as a set. Helper buttons fill in the
' local host name, SQL Server instances found on the network or in the registry, and the database
' names read from an instance's master catalog.
Imports POSBuissnes
Imports System.Net
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.DirectoryServices
Imports System.Net.NetworkInformation

Public Class frm_points
    ''' <summary>
    ''' Save mode: 1 means add and 2 means update, set by btnNew_Click or btnUpdate_Click and read
    ''' by btnSave_Click; it starts at 0, so Save does nothing until one of those buttons is
    ''' pressed.
    ''' </summary>
    Dim Opr As Integer
    ''' <summary>
    ''' Signature for AddListBoxItem, so GetComputers can pass computer names to the combo through
    ''' Control.Invoke.
    ''' </summary>
    Private Delegate Sub UpdateDelegate(ByVal s As String)
    Sub New()
        MyBase.New()

        ChangeLayoutLanguage()
        InitializeComponent()

    End Sub
    Private Sub frmpoints_Load(sender As Object, e As EventArgs) Handles Me.Load

        ChangeToolStripLanguage(ToolStrip1)
        ChangeLanguage(Me)

        ' The branch must be selected before Load_TreePoints, because the tree query filters on
        ' cmbBranchs.SelectedValue.
        fillBranches(cmbBranchs, CompID, LocalBranchNo, Me.lbl_Branch)
        cmbBranchs.SelectedValue = LocalBranchNo

        Load_TreePoints()

        ' DisplayMember is picked by interface language after the list is filled; ValueMember
        ' BranchNo is what SelectedValue and every PointOfSales call use.
        If InterfaceArabic = InterfaceLanguage Then

            cmbBranchs.DisplayMember = "BranchNameAr"
        Else
            cmbBranchs.DisplayMember = "BranchNameEn"
        End If

        cmbBranchs.ValueMember = "BranchNo"


        ' In auto-repair mode the form is pinned to the top edge of the screen, keeping its
        ' horizontal position.
        If modGame.bSysIsAutoRepair = True Then

            StartPosition = FormStartPosition.Manual

            Location = New Point(Location.X, 0)

        End If
        ' The branch stays locked to the local branch until EnableControls unlocks it for editing.
        cmbBranchs.Enabled = False
    End Sub

    ''' <summary>
    ''' Dispatches on Opr; any other value, including the initial 0, makes Save a no-op.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click


        If Opr = 1 Then
            AddNewRecord()

        ElseIf Opr = 2 Then
            UpdateRecord()
        End If

    End Sub


    ''' <summary>
    ''' Validation returning True means a check failed, so nothing is saved. A result of 1 from
    ''' AddPoints_Informations counts as success and 0 as failure; on failure the form stays in edit
    ''' mode so the user can correct and save again.
    ''' </summary>
    Private Sub AddNewRecord()

        If Validation() = True Then
            Exit Sub
        End If

        Dim addResult As Integer

        addResult = PointOfSales.AddPoints_Informations(Me.txtPointNo.Text,
                                        Me.txtPointNameAr.Text,
                                        Me.txtPointNameEn.Text,
                                         cmbBranchs.SelectedValue,
                                        Me.txtComputerName.Text,
                                        Me.txtInstanceName.Text,
                                         CmbDatabaes.Text,
                                        txtLoginPassword.Text,
                                        txtAnyDesk.Text.Trim,
                                        txtClientId.Text.Trim,
                                        txtSecretKey.Text.Trim, CompID)
        If addResult = 1 Then
            ' This must run before ClearComponetns below, because AddPointInfoToServer reads the
            ' current field values; Type 0 marks an insert.
            AddPointInfoToServer(0)
            Dim frm = New frm_Msg(ChangeMessages("SavedSuccessfully"), False)
            frm.ShowDialog()
        ElseIf addResult = 0 Then
            Dim frm = New frm_Msg(ChangeMessages("SaveFail"), False)
            frm.ShowDialog()
            Exit Sub
        End If

        ' Returns to view mode. Clearing txtPointNo last fires txtPointNo_TextChanged, which looks
        ' up Val("") = 0 and normally finds nothing, so the fields stay empty.
        DisableControls()
        ClearComponetns()
        Load_TreePoints()
        Me.txtPointNo.Clear()

    End Sub

    ''' <summary>
    ''' Returns True when input is invalid. When every check passes, no Return runs, so the function
    ''' gives the Boolean default False, which the callers read as valid.
    ''' </summary>
    Private Function Validation() As Boolean
        If CheckEmptyText(txtPointNameAr) Then
            Return True
        ElseIf CheckEmptyText(txtPointNameEn) Then
            Return True

        ElseIf cmbBranchs.SelectedIndex = -1 Then
            Dim frm = New frm_Msg(ChangeMessages("Mustselectbranch"), False)
            frm.ShowDialog()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Update reuses the point shown, so the point number is locked: it is the key
    ''' UpdatePoints_Informations matches on.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click

        Opr = 2
        EnableControls()
        txtPointNo.Enabled = False
        txtPointNameAr.Focus()

    End Sub

    ''' <summary>
    ''' Same flow as AddNewRecord, but it calls UpdatePoints_Informations and sends Type 1 to the
    ''' server copy.
    ''' </summary>
    Private Sub UpdateRecord()

        If Validation() = True Then
            Exit Sub
        End If

        Dim Update As Integer


        Update = PointOfSales.UpdatePoints_Informations(Me.txtPointNo.Text,
                                        Me.txtPointNameAr.Text,
                                        Me.txtPointNameEn.Text,
                                         cmbBranchs.SelectedValue,
                                         Me.txtComputerName.Text,
                                        Me.txtInstanceName.Text,
                                         CmbDatabaes.Text,
                                        txtLoginPassword.Text,
                                        txtAnyDesk.Text.Trim,
                                        txtClientId.Text.Trim,
                                        txtSecretKey.Text.Trim, CompID)
        If Update = 1 Then
            AddPointInfoToServer(1)
            Dim frm = New frm_Msg(ChangeMessages("SavedSuccessfully"), False)
            frm.ShowDialog()
        ElseIf Update = 0 Then
            Dim frm = New frm_Msg(ChangeMessages("SaveFail"), False)
            frm.ShowDialog()
            Exit Sub
        End If

        ClearComponetns()
        DisableControls()
        Load_TreePoints()
        Me.txtPointNo.Clear()


    End Sub


    ''' <summary>
    ''' TestConnictionServer returns a non-empty string when the server is reachable, and that
    ''' string is passed as the first argument of SavePointInfoInServer. Any exception is swallowed,
    ''' so a server failure never undoes the local save that came before it. Type is 0 after an add
    ''' and 1 after an update.
    ''' </summary>
    Private Sub AddPointInfoToServer(ByVal Type As Integer)
        Try
            Dim Ret As String = POSBuissnes.TestConniction.TestConnictionServer
            If Ret <> "" Then
                ' The point number is passed twice: once as typed and, last, trimmed.
                POSBuissnes.PointOfSales.SavePointInfoInServer(Ret, Me.txtPointNo.Text, Me.txtPointNameAr.Text, Me.txtPointNameEn.Text, Me.cmbBranchs.SelectedValue, Me.txtComputerName.Text, Me.txtInstanceName.Text, Me.CmbDatabaes.Text, txtLoginPassword.Text, txtAnyDesk.Text.Trim, txtClientId.Text.Trim, txtSecretKey.Text.Trim, Type, Me.txtPointNo.Text.Trim)
            Else
                Dim frm = New frm_Msg(ChangeMessages("ServerConnection"), False)
                frm.ShowDialog()
                Exit Sub
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btn_StripDelete.Click
        DeleteRecord()
        Me.txtPointNo.Clear()
    End Sub

    ''' <summary>
    ''' Only level-1 nodes are points; the level-0 root never deletes. The number deleted comes from
    ''' txtPointNo, which TreePoints_AfterSelect filled when the node was chosen.
    ''' </summary>
    Private Sub DeleteRecord()
        If TreePoints.SelectedNode.Level = 1 Then

            ' The default button is No (Button2), so pressing Enter by accident cancels the
            ' delete.
            Dim MsgAns As MsgBoxResult = MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If MsgAns = MsgBoxResult.Yes Then

                Dim delete As New Integer

                delete = PointOfSales.DeletePoints_Informations(Me.txtPointNo.Text, cmbBranchs.SelectedValue)
                ' Any result other than 1 is reported as not completed, but the form is reset and
                ' the tree reloaded either way.
                If delete = 1 Then
                    Dim frm = New frm_Msg(ChangeMessages("DeleteSuccessfully"), False)
                    frm.ShowDialog()
                Else
                    Dim frm_1 = New frm_Msg(ChangeMessages("DeleteNotCompleted"), False)
                    frm_1.ShowDialog()
                End If
                ClearComponetns()
                DisableControls()
                Load_TreePoints()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts a new record: Opr 1, edit mode, branch reset to local, and the serial number returned
    ''' for that branch and company is put in as the proposed point number.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click
        Dim lastsrl As Integer
        Opr = 1
        EnableControls()
        Me.txtPointNo.Clear()
        ClearComponetns()

        Me.txtPointNo.Enabled = True
        txtPointNo.Focus()
        cmbBranchs.SelectedValue = LocalBranchNo

        lastsrl = POSBuissnes.PointOfSales.SelectLastSrl_Points_Informations(cmbBranchs.SelectedValue, CompID)
        ' Setting Text fires txtPointNo_TextChanged; if a point with this number already exists,
        ' its fields are loaded over the cleared ones.
        Me.txtPointNo.Text = Val(lastsrl)
        txtPointNo.SelectAll()

    End Sub

    ''' <summary>
    ''' Resets every field except the point number, which callers clear on their own, and returns
    ''' the branch to LocalBranchNo.
    ''' </summary>
    Private Sub ClearComponetns()

        Me.txtPointNameAr.Clear()
        Me.txtPointNameEn.Clear()
        cmbBranchs.SelectedValue = LocalBranchNo
        txtComputerName.Text = ""
        txtInstanceName.Text = ""
        CmbDatabaes.Text = ""
        txtLoginPassword.Text = ""
        txtAnyDesk.Text = ""
        txtClientId.Text = ""
        txtSecretKey.Text = ""
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Drops any edit in progress without saving and rebuilds the tree; Opr keeps its last value,
    ''' but Save is disabled until New or Update sets it again.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btn_StripRefresh.Click
        txtPointNo.Enabled = False
        DisableControls()
        Me.txtPointNo.Clear()
        ClearComponetns()
        Load_TreePoints()
    End Sub

    ''' <summary>
    ''' Edit mode: DisableButtons leaves only Save enabled, Exit included among those disabled, so
    ''' an edit ends through Save or Refresh. Callers decide whether txtPointNo is editable.
    ''' </summary>
    Private Sub EnableControls()
        DisableButtons()

        Me.txtPointNameAr.Enabled = True
        Me.txtPointNameEn.Enabled = True
        cmbBranchs.Enabled = True
        txtComputerName.Enabled = True
        btnGetComputerName.Enabled = True
        txtInstanceName.Enabled = True
        CmbDatabaes.Enabled = True
        txtLoginPassword.Enabled = True
        btnGetSql.Enabled = True
        txtAnyDesk.Enabled = True
        txtClientId.Enabled = True
        txtSecretKey.Enabled = True

    End Sub

    ''' <summary>
    ''' View mode buttons: only New and Exit are enabled; Update and Delete come back on when
    ''' TreePoints_AfterSelect finds a real point.
    ''' </summary>
    Private Sub EnableButtons()

        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False

    End Sub

    ''' <summary>
    ''' View mode: all edit fields and helper buttons are locked, and EnableButtons sets the
    ''' toolbar.
    ''' </summary>
    Private Sub DisableControls()
        EnableButtons()

        Me.txtPointNameAr.Enabled = False
        Me.txtPointNameEn.Enabled = False
        cmbBranchs.Enabled = False
        txtComputerName.Enabled = False
        btnGetComputerName.Enabled = False
        txtInstanceName.Enabled = False
        btnGetSql.Enabled = False
        CmbDatabaes.Enabled = False
        txtLoginPassword.Enabled = False
        txtAnyDesk.Enabled = False
        txtClientId.Enabled = False
        txtSecretKey.Enabled = False
    End Sub

    ''' <summary>
    ''' Counterpart of EnableButtons for edit mode: Save is the only toolbar button left enabled.
    ''' </summary>
    Private Sub DisableButtons()

        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True

    End Sub

    Private Sub txtPointNameAr_GotFocus(sender As Object, e As EventArgs) Handles txtPointNameAr.GotFocus

        Try

            ' Switches keyboard input to the second installed input language for the Arabic name.
            ' If only one language is installed, the index throws and the Catch ignores it.
            InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)

            txtPointNameAr.SelectAll()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtPointNameEn_GotFocus(sender As Object, e As EventArgs) Handles txtPointNameEn.GotFocus

        txtPointNameEn.SelectAll()

        ' The first installed input language is used for Latin-script fields; this handler and the
        ' three below do the same.
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)

    End Sub

    Private Sub txtPointNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPointNo.KeyPress

        ' numeric_ filters keystrokes with the Number rule, keeping the point number digit-only as
        ' typed.
        numeric_(txtPointNo, e, ValidType.Number)

    End Sub

    ''' <summary>
    ''' Each change to the point number queries the database with Val(text): "12" looks up 12, and
    ''' "" looks up 0. If a row is found, the fields are filled by column position, 0 being the
    ''' number and 1 to 10 the fields in the order shown; if not, they are cleared.
    ''' </summary>
    Private Sub txtPointNo_TextChanged(sender As Object, e As EventArgs) Handles txtPointNo.TextChanged

        Dim dt As DataTable
        dt = PointOfSales.SelectPoints_InformationsInformations_ByID(Val(txtPointNo.Text), CompID, cmbBranchs.SelectedValue)

        Try
            If dt.Rows.Count > 0 Then
                ' Setting the Arabic name fires txtPointNameAr_TextChanged, which copies it into
                ' the English name, so the English name must be set after it, as it is on the next
                ' line.
                Me.txtPointNameAr.Text = dt.Rows(0).Item(1).ToString()
                Me.txtPointNameEn.Text = dt.Rows(0).Item(2).ToString()
                ' The branch id is assigned as a string; the combo then selects the item whose
                ' BranchNo matches it.
                Me.cmbBranchs.SelectedValue = dt.Rows(0).Item(3).ToString()
                Me.txtComputerName.Text = dt.Rows(0).Item(4).ToString()
                Me.txtInstanceName.Text = dt.Rows(0).Item(5).ToString()
                Me.CmbDatabaes.Text = dt.Rows(0).Item(6).ToString()
                Me.txtLoginPassword.Text = dt.Rows(0).Item(7).ToString()
                Me.txtAnyDesk.Text = dt.Rows(0).Item(8).ToString()
                Me.txtClientId.Text = dt.Rows(0).Item(9).ToString()
                Me.txtSecretKey.Text = dt.Rows(0).Item(10).ToString()
            Else
                ClearComponetns()
            End If

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Every edit of the Arabic name overwrites the English name, so the English name has to be
    ''' typed after the Arabic one.
    ''' </summary>
    Private Sub txtPointNameAr_TextChanged(sender As Object, e As EventArgs) Handles txtPointNameAr.TextChanged
        txtPointNameEn.Text = txtPointNameAr.Text
    End Sub

    ''' <summary>
    ''' Once an instance is picked, lists its databases by connecting to master as sa with a
    ''' 45-second timeout. If the connection fails, the method returns without a message and the old
    ''' database list stays in place.
    ''' </summary>
    Private Sub txtInstanceName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles txtInstanceName.SelectionChangeCommitted


        Dim list As New List(Of String)
        Dim ConnectionString As String
        If txtInstanceName.Text = "" Then
            Dim frm = New frm_Msg(ChangeMessages("MustselectSQLname"), False)
            frm.ShowDialog()
            Return
        Else
            ConnectionString = "Data Source=" & txtInstanceName.Text & ";" & "User Id=" & "sa" & ";" & "Password=" & "YOUR_SA_PASSWORD" & " ;Connect Timeout=45;Initial Catalog=master;"
        End If


        Using con As New SqlConnection(ConnectionString)
            Try
                con.Open()
            Catch
                Return
            End Try
            Dim cmd As SqlCommand
            Dim com As String
            ' The names come back sorted, and the list becomes the combo's DataSource, so
            ' CmbDatabaes.Text will be one of them.
            com = "select name from sys.databases ORDER BY name ;"
            cmd = New SqlCommand(com, con)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            While dr.Read
                list.Add(dr.Item(0).ToString)
            End While

            Me.CmbDatabaes.DataSource = list

        End Using

    End Sub

    Private Sub frmpoints_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Enter moves focus to the next control, as Tab does.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

    ''' <summary>
    ''' On close, VisibleBtn is given this form and its MDI parent.
    ''' </summary>
    Private Sub frmpoints_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub

    ''' <summary>
    ''' The root node's Tag is 0, so it usually finds no row; the Level check covers the root
    ''' anyway. For a point node, setting txtPointNo fires txtPointNo_TextChanged, which fills the
    ''' rest of the fields.
    ''' </summary>
    Private Sub TreePoints_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreePoints.AfterSelect
        Dim Dt As DataTable
        Dt = PointOfSales.SelectPoints_InformationsInformations_ByID(Me.TreePoints.SelectedNode.Tag, CompID, cmbBranchs.SelectedValue)

        ' Or evaluates both sides, so Dt must not be Nothing here.
        If Dt.Rows.Count = 0 Or TreePoints.SelectedNode.Level = 0 Then

            Me.txtPointNo.Clear()
            ClearComponetns()
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
        Else
            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True
            Me.txtPointNo.Text = Dt.Rows(0).Item(0).ToString()

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree under one red root. Each child shows the Arabic or English name by
    ''' interface language, and its Tag holds column 0, the point number as a string, which
    ''' TreePoints_AfterSelect looks up.
    ''' </summary>
    Private Sub Load_TreePoints()
        Dim rootNode As TreeNode
        Dim pointNode As TreeNode
        Dim Dt As DataTable
        Dim I As Integer

        TreePoints.Nodes.Clear()

        rootNode = New TreeNode(ChangeMessages("PointofSale"))
        rootNode.Tag = 0

        ' Filtered by the current branch selection, so callers must set cmbBranchs before calling
        ' this.
        Dt = PointOfSales.GetAll_Points_InformationsInformations(CompID, cmbBranchs.SelectedValue)

        For I = 0 To Dt.Rows.Count - 1
            If InterfaceLanguage = InterfaceArabic Then

                pointNode = New TreeNode(Dt.Rows(I).Item(1).ToString())
            Else
                pointNode = New TreeNode(Dt.Rows(I).Item(2).ToString())

            End If

            pointNode.Tag = Dt.Rows(I).Item(0).ToString()
            rootNode.Nodes.Add(pointNode)

        Next
        TreePoints.Nodes.Add(rootNode)
        rootNode.ForeColor = Color.Red
    End Sub

    Public Function GetComputers() As String

        ' Get array of domain names.
        Dim arrWorkgroup As New ArrayList

        Dim objDomain As New DirectoryServices.DirectoryEntry()
        objDomain.Path = "WinNT:"

        For Each objChildren As DirectoryServices.DirectoryEntry In objDomain.Children

            If objChildren.SchemaClassName = "Domain" Then
                arrWorkgroup.Add(objChildren.Name)
            End If

            ' Each child entry is disposed once it has been inspected, in both loops.
            objChildren.Dispose()

        Next

        For Each nm As String In arrWorkgroup

            objDomain.Path = "WinNT://" & nm

            For Each objChildren As DirectoryServices.DirectoryEntry In objDomain.Children

                If objChildren.SchemaClassName = "Computer" Then
                    Dim d As New UpdateDelegate(AddressOf AddListBoxItem)
                    ' Invoke runs AddListBoxItem on the thread that owns the form, so this works
                    ' whether GetComputers runs on the UI thread or on a worker thread.
                    Invoke(d, New Object() {objChildren.Name})
                End If

                objChildren.Dispose()

            Next

        Next

        Dim properties As IPGlobalProperties = IPGlobalProperties.GetIPGlobalProperties()
        Dim localDomainName As String = properties.DomainName


        Dim root As New DirectoryEntry("WinNT://")

        root.Children.SchemaFilter.Add("computer")
        For Each computer As DirectoryEntry In root.Children
            txtComputerName.Items.Add(computer.Name & Environment.NewLine)
        Next


        Return GetComputers
    End Function

    Private Sub AddListBoxItem(ByVal s As String)
        txtComputerName.Items.Add(s)

    End Sub

    ''' <summary>
    ''' Fills in the name of the machine running the form, as reported by Dns.GetHostName.
    ''' </summary>
    Private Sub btnGetComputerName_Click(sender As Object, e As EventArgs) Handles btnGetComputerName.Click
        Dim hostname As String
        hostname = Dns.GetHostName()
        txtComputerName.Text = hostname

    End Sub

    ''' <summary>
    ''' For each network source, adds two entries: the server name alone, and server\instance. Only
    ''' an instance name equal to a single space is replaced by SQLEXPRESS; for example, the row
    ''' ("PC1", "DEV") gives "PC1" and "PC1\DEV".
    ''' </summary>
    Private Sub DisplayData(table As DataTable)
        For Each row As DataRow In table.Rows
            Me.txtInstanceName.Items.Add(row(0).ToString())
            Me.txtInstanceName.Items.Add(row(0).ToString() & "\" & IIf(row(1).ToString() = " ", "SQLEXPRESS", row(1).ToString()))
        Next
    End Sub


    ''' <summary>
    ''' A computer name is required first, but the enumeration searches the whole network and is not
    ''' filtered by that name.
    ''' </summary>
    Private Sub btnGetSql_Click(sender As Object, e As EventArgs) Handles btnGetSql.Click
        If txtComputerName.Text.Trim <> "" Then
            Dim table As DataTable
            txtInstanceName.Items.Clear()
            Try
                ' If GetDataSources throws, the method returns with the instance list already
                ' cleared.
                table = Sql.SqlDataSourceEnumerator.Instance.GetDataSources()
                DisplayData(table)
            Catch ex As Exception
                Return

            End Try

            ' If the network search finds no sources, the list falls back to instances registered
            ' on this machine.
            If table.Rows.Count = 0 Then
                LoadSQLServers(txtInstanceName)
            End If

            ' The first entry is selected, but SelectionChangeCommitted fires only on a user's
            ' choice, so the database list is not loaded until the user picks an instance.
            If txtInstanceName.Items.Count > 0 Then
                txtInstanceName.SelectedIndex = 0
            End If

        Else
            Dim frm = New frm_Msg(ChangeMessages("Mustselectcomputername"), False)
            frm.ShowDialog()
            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Overload for a DataRow array; here an empty instance name, not a single space, becomes
    ''' SQLEXPRESS.
    ''' </summary>
    Private Sub DisplayData(table() As DataRow)

        For Each row As DataRow In table
            Me.txtInstanceName.Items.Add(row(0).ToString())
            Me.txtInstanceName.Items.Add(row(0).ToString() & "\" & IIf(row(1).ToString() = "", "SQLEXPRESS", row(1).ToString()))
        Next
    End Sub

    ''' <summary>
    ''' Reads the InstalledInstances value under the local SQL Server registry key and adds
    ''' MachineName\instance for each entry, with an empty name shown as SQLEXPRESS. Any exception,
    ''' such as from a missing key or value, is shown in a message box.
    ''' </summary>
    Private Sub LoadSQLServers(sqlCombo As ComboBox)
        Dim instance As String
        Dim servers As New List(Of String)
        Dim regKey As RegistryKey
        Dim values() As String

        sqlCombo.Items.Clear()
        Try

            regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Microsoft SQL Server")
            values = CType(regKey.GetValue("InstalledInstances"), String())

            If values.Length > 0 Then

                For Each instance In values
                    If Not servers.Contains(Environment.MachineName & "\" & instance) Then
                        ' Entries go into txtInstanceName, whatever combo was passed in and
                        ' cleared above.
                        Me.txtInstanceName.Items.Add(Environment.MachineName & "\" & IIf(instance.ToString() = "", "SQLEXPRESS", instance.ToString()))
                    End If
                Next

            End If

        Catch ex As Exception
            MsgBox(ex.ToString)

        Finally

        End Try

    End Sub

    Private Sub txtAnyDesk_GotFocus(sender As Object, e As EventArgs) Handles txtAnyDesk.GotFocus

        txtAnyDesk.SelectAll()

        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)

    End Sub

    Private Sub txtTeamViewer_GotFocus(sender As Object, e As EventArgs) Handles txtClientId.GotFocus

        txtClientId.SelectAll()

        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)

    End Sub
    Private Sub txtOtherAddress_GotFocus(sender As Object, e As EventArgs) Handles txtSecretKey.GotFocus

        txtSecretKey.SelectAll()

        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)

    End Sub

    Private Sub cmbBranchs_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbBranchs.SelectionChangeCommitted

    End Sub
End Class
