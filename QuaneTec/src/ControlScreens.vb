' Loads the screen forms enabled for the current point, keeps one instance per screen name, and
' forwards orders to them by reflection. SendOrderToScreen runs the steps in the order they need:
' the activation table feeds the name array, the array feeds the form dictionary, and the
' dictionary picks which open forms receive the order. The dictionary persists across calls, so
' forms already created are reused rather than recreated.
Imports POSBuissnes
Imports POSBuissnes.A_SharedClass
Imports System.Reflection

Public Class ControlScreens
    Dim frm As Form
    Dim dtScreensActive As New DataTable
    Dim openForms As New Dictionary(Of String, Form)
    Private arrScreensActivation() As String
    Dim stCompInfo As stCompanyInfo
    Dim oShared As New A_SharedClass
    Dim stPoint As stPointInfo
#Region "Enum"
    Public Enum enOrdersType
        Takeway = 1
        DriveThru = 2
        Delivery = 3
        API = 4
    End Enum
#End Region

    ''' <summary>
    ''' Company and point info are read once here; the point number decides which screens
    ''' GetScreensOfPoint loads.
    ''' </summary>
    Public Sub New()
        stCompInfo = oShared.Get_CompanyInfo
        stPoint = oShared.Get_PointInfo
        dtScreensActive = Nothing
    End Sub

    Public Sub GetScreensOfPoint()
        dtScreensActive = POSBuissnes.ScreensSettings.GetScreensActivation(stPoint.pointNo)
        Debug.Print(dtScreensActive.Rows.Count)
    End Sub

    Public Sub FillArrayScreensActivation()
        Try
            Dim CountScreens As Integer = dtScreensActive.Rows.Count
            ' ReDim takes an upper bound, so 3 rows give 4 slots and the last one stays Nothing.
            ReDim arrScreensActivation(CountScreens)

            For i = 0 To dtScreensActive.Rows.Count - 1
                Dim strScreenName As String = ""
                strScreenName = dtScreensActive.Rows(i)("ScreenForm").ToString
                arrScreensActivation(i) = strScreenName
            Next

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    Public Function FillDictionaryOpenForms() As Dictionary(Of String, Form)
        Try
            Dim currentAssembly As Assembly = Assembly.GetExecutingAssembly()
            For Each ScreenName As String In arrScreensActivation
                ' Screen names are resolved as types in this class's namespace within the running
                ' assembly; names that do not resolve are skipped.
                Dim formType As Type = currentAssembly.GetType(Me.GetType().Namespace & "." & ScreenName)
                If formType IsNot Nothing Then
                    If Not openForms.ContainsKey(ScreenName) Then
                        frm = CType(Activator.CreateInstance(formType), Form)
                        openForms.Add(ScreenName, frm)

                    End If
                End If
            Next
            Return openForms
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

    End Function

    Public Sub OpenForm()
        Try
            ' Iterates over a copy of the keys; SendToBack puts each shown form at the back of the
            ' z-order.
            For Each key As String In openForms.Keys.ToList

                If openForms(key) IsNot Nothing Then
                    frm = openForms(key)
                    frm.Show()
                    frm.SendToBack()

                End If
            Next

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    Public Sub CloseForm()
        Try
            ' The key list is copied so that removing entries inside the loop does not break the
            ' enumeration.
            For Each key As String In openForms.Keys.ToList

                If openForms(key) IsNot Nothing Then
                    frm = openForms(key)
                    frm.Close()
                    frm.Dispose()
                    openForms.Remove(key)

                End If
            Next

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    Private Sub GetOpenForms(ByVal dtOrder As DataTable, ByVal OrderType As enOrdersType, ByVal PointName As String, ByVal HoldNo As Integer)
        If openForms.Count > 0 Then
            For Each key As String In openForms.Keys.ToList

                If openForms(key) IsNot Nothing Then

                    For Each Screen As Form In Application.OpenForms

                        ' Matching is by form Name against Application.OpenForms, which lists
                        ' shown forms, so a screen receives orders only once OpenForm has shown
                        ' it.
                        If Screen.Name = openForms(key).Name Then

                            Dim methodInfo As System.Reflection.MethodInfo = Screen.GetType().GetMethod("DealingWithOrdersInScreen")

                            If methodInfo IsNot Nothing Then
                                ' Any matching open form that exposes a public
                                ' DealingWithOrdersInScreen gets the order table, order type,
                                ' point name and hold number, in that order; forms without the
                                ' method are skipped.
                                methodInfo.Invoke(Screen, {dtOrder, OrderType, PointName, HoldNo})
                            End If
                        End If

                    Next Screen
                End If
            Next

        End If

    End Sub

    Public Sub SendOrderToScreen(ByVal dtOrder As DataTable, ByVal OrderType As enOrdersType, ByVal PointName As String, ByVal HoldNo As Integer)
        Try
            GetScreensOfPoint()
            FillArrayScreensActivation()
            FillDictionaryOpenForms()
            GetOpenForms(dtOrder, OrderType, PointName, HoldNo)

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub


End Class
