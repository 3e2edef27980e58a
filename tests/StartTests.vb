''' <summary>
''' Checks what the program shows on opening and what it stores in the id and tipoption tables. Open
''' restarts it on the data as left, so one test can follow a setting across two starts. Messages(0)
''' holds the first start's trial notice, and the second start's message is Messages(1).
''' </summary>
Public Class StartTests
    Inherits FormTest

    <Fact> Sub StartOpensHomeWithStaksAndOptionsHidden()
        Start(Seed)
        Assert.Same(form.tabHome, form.TabControl1.SelectedTab)
        Assert.Equal(16, form.Icon.Width)
        Assert.Equal("Empty,French,Spanish", Items(form.listStaks))
        Assert.Equal(0, form.listStaks.SelectedIndex)
        ' Including btnBuy.Visible = False in the Or makes the test require Buy to be visible
        ' while the More options are hidden.
        Assert.False(form.CheckBox1.Visible Or form.Button5.Visible Or form.Button6.Visible Or form.btnBuy.Visible = False)
    End Sub

    <Fact> Sub TrialCountsRunsDownThenLeavesOnlyBrowsing()
        ' A count of 1 allows this run and stores 0. The next start then finds the trial over and
        ' sets valid to False.
        Start("update id set timenumber = 1")
        Assert.Equal("You will be able to run FlexiStak 1 more times.  Go to www.cardshop.example to purchase.", Messages(0))
        Assert.Equal("0", Query("select timenumber from id"))
        Assert.True(form.btnQuizMe.Visible And form.btnnew.Visible And form.Button8.Visible)
        Open()
        Assert.Contains("evaluation period for FlexiStak has passed", Messages(1))
        Assert.Equal("False|0", Query("select valid, timenumber from id"))
        ' After expiry the buttons that change or quiz Staks are hidden, leaving only browsing,
        ' exit and buy.
        Assert.False(form.btnQuizMe.Visible Or form.Button11.Visible Or form.btnnew.Visible Or form.btnrename.Visible Or form.btndelete.Visible Or form.Button8.Visible)
        Assert.True(form.listStaks.Visible And form.Button7.Visible And form.btnExit.Visible And form.btnBuy.Visible)
        Assert.Equal("FlexiStak - Unregistered", form.Label.Text)
    End Sub

    <Fact> Sub TipOpensAtStartOnlyWhileChosen()
        ' Start with no SQL keeps the blank file's tipoption, in which the tip is on.
        Start()
        Assert.Single(Application.OpenForms.OfType(Of FS.frmTip))
        Assert.True(form.CheckBox1.Checked)
        form.Button8.PerformClick()
        ' Unchecking writes False to tipoption at once, so the next Open finds no tip to show.
        form.CheckBox1.Checked = False
        Assert.Equal("False", Query("select tipyes from tipoption"))
        Open()
        Assert.Empty(Application.OpenForms.OfType(Of FS.frmTip))
        Assert.False(form.CheckBox1.Checked)
    End Sub

    <Fact> Sub MoreShowsHomeOptionsAndLessOrQuizDoneHidesThem()
        Start(Seed)
        form.Button8.PerformClick()
        Assert.True(form.CheckBox1.Visible And form.Button5.Visible And form.Button6.Visible)
        Assert.Equal("Less <<", form.Button8.Text)
        form.Button8.PerformClick()
        Assert.False(form.CheckBox1.Visible Or form.Button5.Visible Or form.Button6.Visible)
        Assert.Equal("More >>", form.Button8.Text)
        form.Button8.PerformClick()
        form.listStaks.SelectedItem = "Spanish"
        form.btnQuizMe.PerformClick()
        ' Finishing a quiz hides the Home options and resets the caption to More.
        form.btnDoneQuiz.PerformClick()
        Assert.False(form.CheckBox1.Visible)
        Assert.Equal("More >>", form.Button8.Text)
    End Sub
End Class
