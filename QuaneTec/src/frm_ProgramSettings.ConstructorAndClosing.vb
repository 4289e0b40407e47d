' Defines the constructor and close handler of the program settings form, along with default
' values for its settings fields. The constructor calls SharedFunction.ChangeLayoutLanguage before
' InitializeComponent builds the controls. Closing the form passes the form and its MDI parent to
' gModule.VisibleBtn.
Imports System.IO
Imports POSBuissnes


Partial Public Class frm_ProgramSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves to the parent of the working directory once, when the form is created.
    ''' </summary>
    Dim mypath As New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, ".."))
    Private languageofSalesReport As Integer = 0
    Private water1 As String = "0"
    Private water2 As String = "1"
    Dim OpenFileDialog1 As New OpenFileDialog
    Public CashCountScreen As Boolean = False
    Public IntegrationId As Integer = 0
    Public CallCenter As String = "0"
    Public ImgDim As Integer = 0
    Public TxtDim As Integer = 0
    Public PriceDim As Integer = 0
    Public IsNotShowAcc As Boolean = False
    Dim MLanguage As Integer = 0
    Dim MCustLanguage As Integer = 0
    Dim MCustReport As Integer = 0
    Dim MReport As Integer = 0
    Dim MprinterName As String = ""
    Dim MCustprinterName As String = ""
    Dim btnGroubButton As New Button
    Dim lblNameOfGroup As New Label
    Sub New()
        ' Change Button Language When Change Layout.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Runs after the form has closed, whatever caused the close.
    ''' </summary>
    Private Sub frmProgramSettings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        gModule.VisibleBtn(Me, Me.MdiParent)
    End Sub


End Class
