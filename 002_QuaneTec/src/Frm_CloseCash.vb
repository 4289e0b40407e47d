Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Imports ConnectionLayer
Imports POSBuissnes
Imports POSDataAccess
Public Class Frm_CloseCash
    Dim FromDate As Date
    Dim ToDate As Date
    Dim CashInvoice As Decimal

    Private Sub Frm_CloseCash_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
    ''' <summary>
    ''' Paint runs on every repaint, so the line is redrawn each time; its coordinates are in form
    ''' client pixels, not GroupBox1's.
    ''' </summary>
    Private Sub Frm_CloseCash_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim blackPen As New Pen(Color.Black, 3)

        ' Create coordinates for the starting point and ending point of the line.
        Dim x1 As Single = 100.0F
        Dim y1 As Single = 100.0F
        Dim x2 As Single = 500.0F
        ' Equal y values make the line horizontal, 400 pixels long (x 100 to 500).
        Dim y2 As Single = 100.0F

        ' Draw the line.
        e.Graphics.DrawLine(blackPen, x1, y1, x2, y2)
    End Sub
    Private Function GetCashBox() As Double

    End Function
End Class
