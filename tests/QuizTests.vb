''' <summary>
''' Checks the Quiz tab, where Label1 shows a card's front, Label2 its back until flipped, and
''' Label3 the Stak's name. Quiz seeds the data, selects a Stak and clicks Quiz Me. The timed tests
''' use WaitFor, which pumps messages for up to ten seconds so the form's timers can tick.
''' </summary>
Public Class QuizTests
    Inherits FormTest

    Private Sub Quiz(ByVal stak As String)
        Start(Seed)
        form.listStaks.SelectedItem = stak
        form.btnQuizMe.PerformClick()
    End Sub

    <Fact> Sub QuizShowsCardsOfTheStakFlipsAndDrawsAnother()
        Quiz("Spanish")
        Assert.Same(form.tabQuiz, form.TabControl1.SelectedTab)
        Assert.Equal("Spanish", form.Label3.Text)
        Dim first As String = form.Label1.Text
        Assert.Contains(first, {"hola", "adios"})
        Assert.False(form.Label2.Visible)
        form.btnFlipCard.PerformClick()
        Assert.True(form.Label2.Visible)
        Assert.Equal(If(first = "hola", "hello", "bye"), form.Label2.Text)
        form.btnNextCard.PerformClick()
        ' Spanish holds only hola and adios, so this passes only if the next draw does not repeat
        ' the card just shown.
        Assert.NotEqual(first, form.Label1.Text)
        form.btnDoneQuiz.PerformClick()
        Assert.Same(form.tabHome, form.TabControl1.SelectedTab)
    End Sub

    <Fact> Sub QuizOnAStakWithNoCardsSaysSo()
        ' The Stak selected at start is Empty, first in the sorted list, so Quiz Me finds no cards
        ' and stays on Home.
        Start(Seed)
        Replies.Enqueue("OK")
        form.btnQuizMe.PerformClick()
        Assert.Equal("This Stak has no cards in it! First use Card Manager to add cards, then try again.", Messages(1))
        Assert.Same(form.tabHome, form.TabControl1.SelectedTab)
    End Sub

    <Fact> Sub MoreShowsOptionsAndReverseCardsShowsTheAnswerFirst()
        Quiz("French")
        form.Button13.PerformClick()
        Assert.True(form.chkReverse.Visible And form.lbl1.Visible And form.chkNext.Visible And form.txtNext.Visible And form.chkFlip.Visible And form.txtFlip.Visible)
        form.chkReverse.Checked = True
        form.btnNextCard.PerformClick()
        ' Reversed, Label1 shows the answer and Label2 the question, so adios gives bye and
        ' bonjour gives hello.
        Assert.Equal(If(form.Label2.Text = "adios", "bye", "hello"), form.Label1.Text)
        ' Once both French answers are hello, the front no longer tells the cards apart. Label2
        ' changing on each draw then shows the draws alternate by card, and the draw before the
        ' loop picks up the updated table.
        Query("update card set answer = 'hello'")
        form.btnNextCard.PerformClick()
        For draw As Integer = 1 To 2
            Dim before As String = form.Label2.Text
            form.btnNextCard.PerformClick()
            Assert.Equal("hello", form.Label1.Text)
            Assert.NotEqual(before, form.Label2.Text)
        Next
        form.Button13.PerformClick()
        Assert.False(form.chkReverse.Visible Or form.txtFlip.Visible)
        Assert.Equal("More >>", form.Button13.Text)
    End Sub

    <Fact> Sub FlipAfterShowsTheAnswerByItself()
        Quiz("Spanish")
        form.Button13.PerformClick()
        form.chkFlip.Checked = True
        ' The delay is in seconds and may be fractional, so 0.2 flips after about 200
        ' milliseconds, while Label2 is still hidden right after the draw.
        form.txtFlip.Text = "0.2"
        form.btnNextCard.PerformClick()
        Assert.False(form.Label2.Visible)
        WaitFor(Function() form.Label2.Visible)
    End Sub

    <Fact> Sub NextAfterDrawsCardsByItselfUntilDone()
        Quiz("Spanish")
        form.Button13.PerformClick()
        form.chkFlip.Checked = True
        form.chkNext.Checked = True
        form.txtFlip.Text = "0.1"
        form.txtNext.Text = "0.1"
        form.btnNextCard.PerformClick()
        Dim first As String = form.Label1.Text
        WaitFor(Function() form.Label1.Text <> first)
        form.btnDoneQuiz.PerformClick()
        ' Done must stop both timers, or a flip or draw could still fire after the quiz is left.
        Assert.False(form.TimerFlip.Enabled Or form.TimerNext.Enabled)
    End Sub
End Class
