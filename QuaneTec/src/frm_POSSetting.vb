Public Class frm_POSSetting
    Public Sub New()
         
        ' Runs before InitializeComponent, so it takes effect before any ApplyResources call.
        Call ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmPOSSetting_Load(sender As Object, e As EventArgs) Handles Me.Load
    
                ChangeToolStripLanguage(ToolStrip1)
                Call ChangeLanguage(Me)
       
    End Sub
End Class
