Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The first-run wizard and the login, through 002's own screens.
<Collection("WizardDatabase")>
Public Class QuaneTecWizardTests
    ''' <summary>
    ''' The shared fixture gives the server's folder and direct SQL. The database test returns to
    ''' this folder at its end, and the other two tests run inside it through InFolder.
    ''' </summary>
    Private ReadOnly db As WizardDatabase

    ''' <summary>
    ''' Unlike the other test classes, the constructor changes no directory and sets no ids. Each
    ''' test picks its own current folder instead.
    ''' </summary>
    Public Sub New(db As WizardDatabase)
        Me.db = db
    End Sub

    ' The database step creates the database on the server that the wizard names (the SQL Server
    ' stand-in on this machine's default port), writes Cs.txt with the program's own encryption and
    ' goes on to the point step, which lists the point it added, then to the company step, which
    ' saves company 1 before the Excel import.
    <Fact>
    Public Sub DatabaseStepCreatesTheDatabaseAndGoesOnToThePointAndCompanySteps()
        ' A fresh temporary folder and a random eight-character database name keep this run apart
        ' from any database or Cs.txt left by an earlier one.
        Dim folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Dim name = "Wizard" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Directory.CreateDirectory(folder)
        ' The schema script is copied into the folder that becomes the current directory, which is
        ' also where Cs.txt is then read from.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Script Resturant.sql"), Path.Combine(folder, "Script Resturant.sql"))
        ' These start at -1 and Nothing, so a step that never opens fails the asserts instead of
        ' passing by default.
        Dim points As Integer = -1
        Dim company As String = Nothing
        Try
            Directory.SetCurrentDirectory(folder)
            Screens.OnSta(Sub()
                              ' Every WhenOpen answer is registered before dbStep is shown and its
                              ' Next pressed, because each Next opens the following step while the
                              ' first press is still running.
                              Using back As New Form, dbStep As New frm_DbName(back)
                                  Screens.WhenOpen(Of Frm_SuperMarketSettings)(Sub(s)
                                                                                   ' The point combo is counted before Next is pressed,
                                                                                   ' while the step's controls still hold their items.
                                                                                   points = Screens.Find(Of ComboBox)(s, "cmdPoints").Items.Count
                                                                                   Screens.Press(s, "btn_Next")
                                                                               End Sub)
                                  Screens.WhenOpen(Of frm_CompanyInfoSetting)(Sub(c)
                                                                                  company = Screens.Find(Of TextBox)(c, "txtCompAName").Text
                                                                                  Screens.Press(c, "btn_Next")
                                                                              End Sub)
                                  ' The import step is only hidden, which ends the chain without
                                  ' importing anything.
                                  Screens.WhenOpen(Of Frm_ImportExcel)(Sub(x) x.Hide())
                                  dbStep.Show()
                                  Screens.Find(Of TextBox)(dbStep, "txt_DBName").Text = name
                                  Screens.Press(dbStep, "btn_Next")
                              End Using
                          End Sub)
            ' Cs.txt is decrypted with the same module the program uses. The trailing ";" stops a
            ' longer catalog name that merely starts with name from matching.
            Assert.Contains("Initial Catalog=" & name & ";", POSDataAccess.SharedModule.Decrypt(File.ReadAllText(Path.Combine(folder, "Cs.txt"))))
            Assert.Equal(1, points)
            Assert.Equal("admin", POSDataAccess.UserData.SelectAll_UserInformations(1, 1).Tables(0).Rows(0)("User_Login_Name"))
            ' The text the company step showed as its Arabic name must equal branch 1's
            ' BranchNote.
            Assert.Equal(Branchs.GetBranchsInformations_ByID(1, 1).Rows(0)("BranchNote").ToString(), company)
            ' The branch note, which the company step takes as the database to back up, and point 1's
            ' database are the wizard's database.
            Assert.Equal(name, company)
            Assert.Equal(name, Branchs.GetBranchsInformationsToTransferPoint(1).Rows(0)("DataBaseName"))
            Assert.Equal(company, POSBuissnes.Company.GetAll_CompanyInformations().Tables(0).Rows(0)("Comp_AName"))
        Finally
            ' Later tests resolve relative files such as pos.txt against the current directory, so
            ' it is put back even when an assert fails.
            Directory.SetCurrentDirectory(db.Folder)
        End Try
    End Sub

    ' Checking in records the day's start once; a second check-in the same day records nothing
    ' until the user has checked out.
    <Fact>
    Public Sub CheckInIsRecordedOnceUntilTheUserChecksOut()
        db.InFolder(Sub() Screens.OnSta(Sub()
                                            ' modGame is reached by name through reflection on the
                                            ' program's assembly, and its DisplayMessagesMethod
                                            ' field is given the Short 1.
                                            GetType(frm_Login).Assembly.GetType("QuaneTec.modGame").GetField("DisplayMessagesMethod").SetValue(Nothing, CShort(1))
                                            ' The admin row, looked up by ID 1 and password "1",
                                            ' is passed to every recording call.
                                            Dim admin = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                                            Using login As New frm_Login
                                                Screens.CallPrivate(login, "RecordingUserCheckInOut", admin, frm_Login.enTypeChecked.checkIn)
                                                ' Trace: the first check-in adds an open row and the
                                                ' second adds none, so one open row remains. The
                                                ' check-out closes that row, and the last check-in
                                                ' opens a new one. That gives 2 rows in all, 1 of
                                                ' them open.
                                                Screens.CallPrivate(login, "RecordingUserCheckInOut", admin, frm_Login.enTypeChecked.checkIn)
                                                Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM DailyWork WHERE User_ID = 1 AND Check_Out IS NULL")))
                                                Screens.CallPrivate(login, "RecordingUserCheckInOut", admin, frm_Login.enTypeChecked.checkOut)
                                                Screens.CallPrivate(login, "RecordingUserCheckInOut", admin, frm_Login.enTypeChecked.checkIn)
                                            End Using
                                        End Sub))
        Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM DailyWork WHERE User_ID = 1")))
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM DailyWork WHERE User_ID = 1 AND Check_Out IS NULL")))
    End Sub

    ' A closed cashier's automatic login, with the messages set to sound only, opens no sales screen.
    <Fact>
    Public Sub ClosedCashiersAutomaticLoginOpensNoSalesScreen()
        ' Cashier 72 gets User_Status 2, unlike the 1 that the user card stores for a working
        ' cashier.
        db.Scalar("INSERT INTO Users (Users_ID, User_Login_Name, User_Pw, User_Full_Name, User_Group_No, User_Status, Language_ID, CompID, BranchID) VALUES (72, N'closed', N'1', N'Closed cashier', 2, 2, 1, 1, 1)")
        ' Only the key columns are given, so every right takes the table's defaults.
        db.Scalar("INSERT INTO UserPremissions (User_ID, CompID, BranchID) VALUES (72, 1, 1)")
        ' This starts True, so the assert can pass only if the check below actually ran and found
        ' no sales screen.
        Dim opened As Boolean = True
        db.InFolder(Sub() Screens.OnSta(Sub()
                                            GetType(frm_Login).Assembly.GetType("QuaneTec.modGame").GetField("DisplayMessagesMethod").SetValue(Nothing, CShort(1))
                                            Using login As New frm_Login
                                                ' The private flag is forced to True through
                                                ' reflection, so that flag cannot be what stops the
                                                ' login.
                                                GetType(frm_Login).GetField("allowtoUseThisProgram", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(login, True)
                                                login.cmdUsersName.DataSource = User.GetAll_CasherInformations(1, 1).Tables(0)
                                                login.cmdUsersName.ValueMember = "Users_ID"
                                                login.cmdUsersName.SelectedValue = 72
                                                ' The password box gets whatever
                                                ' GetCasherInformations_ByID returns for user 72.
                                                login.txtPassword.Text = User.GetCasherInformations_ByID(72, 1, 1)
                                                Screens.CallPrivate(login, "loginto")
                                                ' Any front-office form left open counts as opened.
                                                ' Each one is disposed so that none outlives the
                                                ' test.
                                                Dim fronts = Application.OpenForms.OfType(Of frmFrontOffice)().ToList()
                                                opened = fronts.Any()
                                                fronts.ForEach(Sub(f) f.Dispose())
                                            End Using
                                        End Sub))
        Assert.False(opened)
    End Sub
End Class
