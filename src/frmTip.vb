''' <summary>
''' The tip window that FlexiStak opens at start while tipoption.tipyes is true: one tip on using
''' FlexiStak, picked at random, and a button that closes it.
''' </summary>
Public Class frmTip
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button

    ''' <summary>
    ''' Each string here is one tip; the constructor draws an index from 0 to Length - 1, so an
    ''' added string can appear with no other change.
    ''' </summary>
    Private Shared ReadOnly tips() As String = { _
        "Make a Stak with New Stak on the Home tab, then fill it with cards in the Card Manager.", _
        "A card can be in up to five Staks. In the Card Manager, choose a Stak, select cards on the right and click Add <<.", _
        "Quiz Me! shows a random card of the selected Stak. Press Enter to flip it, and again for the next card.", _
        "More >> on the quiz reverses the cards, and flips them or draws the next one by itself after the seconds you type.", _
        "Export writes a Stak and its cards to a .stak file, and Import reads it back as a Stak. Both are under More >> on the Home tab."}

    Public Sub New()
        MyBase.New()
        Me.lblTip = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblTip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTip.Location = New System.Drawing.Point(16, 16)
        Me.lblTip.Size = New System.Drawing.Size(320, 88)
        ' With five tips Next(5) returns 0 to 4, and a new Random is made for each window, so each
        ' opening draws again.
        Me.lblTip.Text = tips(New System.Random().Next(tips.Length))
        Me.btnClose.BackColor = System.Drawing.Color.SteelBlue
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnClose.Location = New System.Drawing.Point(256, 112)
        Me.btnClose.Size = New System.Drawing.Size(80, 24)
        Me.btnClose.Text = "&Close"
        ' Pressing Enter performs btnClose's Click, so Enter closes the window just as the button
        ' does.
        Me.AcceptButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(352, 152)
        Me.Controls.Add(Me.lblTip)
        Me.Controls.Add(Me.btnClose)
        ' A fixed border with no maximize or minimize box keeps the client area at 352 by 152, so
        ' the label and button positions set above stay in view.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FlexiStak"
    End Sub

    ''' <summary>
    ''' The Handles clause needs the WithEvents field btnClose to bind; closing affects only this
    ''' tip window.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
