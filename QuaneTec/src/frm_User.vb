' Declares part of a partial Windows Forms class for a window that maintains users. It holds a
' toolbar of command buttons, a tree view, a two-page tab control, text boxes and date pickers for
' personal details, and checkboxes paired with password boxes for individual operations. The
' designer-generated attribute marks this part as one that the Windows Forms designer reads and
' rewrites, so hand edits here can be lost on the next designer save. Each control is declared
' WithEvents, so methods of the class can bind to its events with Handles clauses, and Friend, so
' other code in the same assembly can reach it.
Imports System.IO
Imports ConnectionDB
Imports POSDataAccess
Imports POSBuissnes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_User
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because this field is WithEvents, assigning a different ToolStrip to it detaches
    ''' Handles-bound handlers from the old object and attaches them to the new one. The same holds
    ''' for every WithEvents control declared below.
    ''' </summary>
    Friend WithEvents miniToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_StripDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TreeUser As System.Windows.Forms.TreeView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabP_UserInfo As System.Windows.Forms.TabPage
    Friend WithEvents TabP_UserPermission As System.Windows.Forms.TabPage
    Friend WithEvents CB_PasswordsShow As System.Windows.Forms.CheckBox
    Friend WithEvents txtDeleteItemOfGrid As System.Windows.Forms.TextBox
    Friend WithEvents txtReturnProductPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtWastedPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtOpenCashPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxDisCoun_Per As System.Windows.Forms.TextBox
    Friend WithEvents txtSamplePassword As System.Windows.Forms.TextBox
    Friend WithEvents txtStaffMealPassword As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ReceiptVouchaers As System.Windows.Forms.Label
    Friend WithEvents lbl_PassReturnItem As System.Windows.Forms.Label
    Friend WithEvents lbl_DeleteItemOfGrid As System.Windows.Forms.Label
    Friend WithEvents lbl_PassOpenCash As System.Windows.Forms.Label
    Friend WithEvents lbl_MaxDiscountPer As System.Windows.Forms.Label
    Friend WithEvents lbl_PassSample As System.Windows.Forms.Label
    Friend WithEvents lbl_PassEmpOrder As System.Windows.Forms.Label
    ''' <summary>
    ''' Six Allow checkboxes follow, and each is an independent switch read through its Checked
    ''' property.
    ''' </summary>
    Friend WithEvents CB_AllowOpenCash As System.Windows.Forms.CheckBox
    Friend WithEvents CB_AllowStaffMeal As System.Windows.Forms.CheckBox
    Friend WithEvents CB_AllowReturnOperation As System.Windows.Forms.CheckBox
    Friend WithEvents CB_AllowMaxDisCounPer As System.Windows.Forms.CheckBox
    Friend WithEvents CB_AllowSample As System.Windows.Forms.CheckBox
    Friend WithEvents CB_AllowWasted As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Despite its cmb prefix this field is a CheckBox, not a ComboBox, so code reads its Checked
    ''' property rather than a selected item.
    ''' </summary>
    Friend WithEvents cmbPassShow As System.Windows.Forms.CheckBox
    Friend WithEvents tbEmail As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Email As System.Windows.Forms.Label
    ''' <summary>
    ''' Though prefixed txt, txtHireDate and txtBirthDate are DateTimePicker controls, so their
    ''' dates come from the Value property as a DateTime rather than from parsing Text.
    ''' </summary>
    Friend WithEvents txtHireDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_HireDate As System.Windows.Forms.Label
    Friend WithEvents txtBirthDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_UserBirthDate As System.Windows.Forms.Label
    Friend WithEvents lbl_Address As System.Windows.Forms.Label
    Friend WithEvents tbPhoneNo As System.Windows.Forms.TextBox
    Friend WithEvents tbAddress As System.Windows.Forms.TextBox
    Friend WithEvents lbl_PhoneNo As System.Windows.Forms.Label
    Friend WithEvents UserImage As System.Windows.Forms.PictureBox
    Friend WithEvents BtnLogo As System.Windows.Forms.Button
    Friend WithEvents txtImgPath As System.Windows.Forms.TextBox
    Friend WithEvents lbl_EmpStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_Language As System.Windows.Forms.Label
    Friend WithEvents cmbLang As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' RadioButtons in the same container are mutually exclusive, so checking this one clears any
    ''' sibling radio button in that container.
    ''' </summary>
    Friend WithEvents RB_NotAvailable As System.Windows.Forms.RadioButton
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_EmployeeName As System.Windows.Forms.Label
    Friend WithEvents txtConfirmPW As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ReUserPass As System.Windows.Forms.Label
    Friend WithEvents lbl_EmpType As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Short type names such as ToolStripButton resolve only through a project-level import of
    ''' System.Windows.Forms, since this file imports System.IO and the data namespaces but not that
    ''' one.
    ''' </summary>
    Friend WithEvents btn_Keyboard1 As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents txtPwdChangeQty As TextBox
    Friend WithEvents lbl_PwdChangeQty As Label
    Friend WithEvents txtNoinvoicePrinted As TextBox
    Friend WithEvents lbl_NoInvoicePrinted As Label
    Friend WithEvents lbl_Invoices As Label
    ''' <summary>
    ''' A LinkLabel rather than a plain Label, so it raises LinkClicked when its link text is
    ''' clicked.
    ''' </summary>
    Friend WithEvents lbl_BranchD As LinkLabel
    Friend WithEvents cmbBranches As ComboBox
    Friend WithEvents CB_TaxFree As CheckBox
    Friend WithEvents btn_StripSave As ToolStripButton

    ''' <summary>
    ''' Dim at class level makes a Private field, so opr and UserStatus start at 0 until code in the
    ''' class assigns them.
    ''' </summary>
    Dim opr As Integer
    Dim UserStatus As Integer

    ''' <summary>
    ''' Starts as Nothing, so reading its tables before a DataSet is assigned throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim Ds As DataSet
    ''' <summary>
    ''' Starts as Nothing, so code that reads members such as HasExited must check for Nothing
    ''' first.
    ''' </summary>
    Dim oskProcess As Process
End Class
