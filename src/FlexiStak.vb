' Partial class defining a Windows Forms window and the application's entry point, which runs one
' instance of that window. The constructor calls InitializeComponent, and Dispose releases the
' component container along with the form. The WithEvents fields reference the window's controls:
' a tab control with quiz, cards, new-card, edit-card and home pages, plus list boxes, combo
' boxes, text boxes, buttons, check boxes, two timers and open/save file dialogs.
Imports ADODB

Partial Public Class FlexiStak
            Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' STAThread is required because Windows Forms controls and the common file dialogs need a
    ''' single-threaded apartment. Application.Run shows the form and blocks until it closes, so the
    ''' process ends when this window is closed.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        Application.Run(New FlexiStak)
    End Sub

    Public Sub New()
        ' The base Form must be constructed first. InitializeComponent must then run before any
        ' code touches the control fields below, since they are Nothing until it assigns them.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not from the finalizer; only then is
        ' it valid to release other managed objects.
        If disposing Then
            ' components can still be Nothing if no container was created, so the check avoids a
            ' NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs in both cases so the base Form always frees its own window handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#End Region
    ''' <summary>
    ''' WithEvents lets any method with a Handles clause bind to these controls' events. Assigning a
    ''' different object to a field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabQuiz As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnDoneQuiz As System.Windows.Forms.Button
    Friend WithEvents btnFlipCard As System.Windows.Forms.Button
    Friend WithEvents btnNextCard As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListAllCards As System.Windows.Forms.ListBox
    Friend WithEvents ListCurrentCards As System.Windows.Forms.ListBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents cboStaks As System.Windows.Forms.ComboBox
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents tabCards As System.Windows.Forms.TabPage
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents txtNext As System.Windows.Forms.TextBox
    Friend WithEvents chkNext As System.Windows.Forms.CheckBox
    Friend WithEvents txtFlip As System.Windows.Forms.TextBox
    Friend WithEvents chkFlip As System.Windows.Forms.CheckBox
    Friend WithEvents chkReverse As System.Windows.Forms.CheckBox
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents tabNewCard As System.Windows.Forms.TabPage
    Friend WithEvents tabEditCard As System.Windows.Forms.TabPage
    Friend WithEvents txtEditAnswer As System.Windows.Forms.TextBox
    Friend WithEvents txtEditQuestion As System.Windows.Forms.TextBox
    Friend WithEvents txtNewAnswer As System.Windows.Forms.TextBox
    Friend WithEvents txtNewQuestion As System.Windows.Forms.TextBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents txtOrigQuestion As System.Windows.Forms.TextBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents btnrename As System.Windows.Forms.Button
    Friend WithEvents btnnew As System.Windows.Forms.Button
    Friend WithEvents btndelete As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnQuizMe As System.Windows.Forms.Button
    Friend WithEvents listStaks As System.Windows.Forms.ListBox
    Friend WithEvents tabHome As System.Windows.Forms.TabPage
    Friend WithEvents btnBuy As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    ''' <summary>
    ''' Each dialog shows modally and blocks the calling code until the user closes it.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can update controls
    ''' directly without Invoke.
    ''' </summary>
    Friend WithEvents TimerFlip As System.Windows.Forms.Timer
    Friend WithEvents TimerNext As System.Windows.Forms.Timer
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    ''' <summary>
    ''' The unqualified type names here and in Main resolve through imports declared outside this
    ''' file, because this file imports only ADODB.
    ''' </summary>
    Friend WithEvents CheckBox1 As CheckBox
End Class
