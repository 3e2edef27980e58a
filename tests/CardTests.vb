''' <summary>
''' Drives the Card Manager on the seeded data, which has the Staks Spanish, French and Empty and
''' the cards hola, adios and bonjour. Each test checks both the lists on screen and the card table,
''' read back through Query. Manage copies a fresh data file, runs the SQL, starts the program and
''' clicks Button11 to reach the card tab. Message boxes are answered from Replies, which must be
''' queued before the click that raises them. Messages(0) is the start-up trial notice, so a test's
''' own message is Messages(1), and Dispose fails the test if any reply is left over.
''' </summary>
Public Class CardTests
    Inherits FormTest

    Private Sub Manage(ByVal ParamArray sql() As String)
        Start(sql)
        form.Button11.PerformClick()
    End Sub

    <Fact> Sub CardManagerListsTheStaksAndCards()
        Manage(Seed)
        Assert.Same(form.tabCards, form.TabControl1.SelectedTab)
        Assert.Equal("Empty,French,Spanish", Items(form.cboStaks))
        Assert.Equal("", Items(form.ListCurrentCards))
        Assert.Equal("adios,bonjour,hola", Items(form.ListAllCards))
        form.cboStaks.SelectedItem = "French"
        Assert.Equal("adios,bonjour", Items(form.ListCurrentCards))
        ' OpenDataFiles counts the descriptors in /proc/self/fd whose target ends in stakdata.fx,
        ' so zero shows that filling the lists left no connection open.
        Assert.Equal(0, OpenDataFiles())
        form.Button9.PerformClick()
        Assert.Same(form.tabHome, form.TabControl1.SelectedTab)
    End Sub

    <Fact> Sub AddPutsCardsInTheirFirstFreeSlotButNoSixth()
        ' The extra card fills all five Stak slots with 5 to 9, so adding it has nowhere to go,
        ' and the message about it names the card.
        Manage(Seed, "insert into card values ('full', 'x', 5, 6, 7, 8, 9)")
        form.cboStaks.SelectedItem = "Spanish"
        Pick(form.ListAllCards, "hola", "bonjour", "full")
        Replies.Enqueue("OK")
        form.Button1.PerformClick()
        Assert.Contains("full", Messages(1))
        ' Spanish is stakid 1. hola already has 1 and is unchanged, bonjour (2,0) takes 1 in
        ' stak2, its first free slot, and full keeps 5|6|7.
        Assert.Equal("hola|1|0|0;adios|1|2|0;bonjour|2|1|0;full|5|6|7", Query("select question, stak1, stak2, stak3 from card"))
        Assert.Equal("adios,bonjour,hola", Items(form.ListCurrentCards))
    End Sub

    <Fact> Sub RemoveEmptiesTheSlotAndAClickInOneListClearsTheOther()
        Manage(Seed)
        form.cboStaks.SelectedItem = "French"
        Pick(form.ListAllCards, "hola")
        Pick(form.ListCurrentCards, "adios")
        ' Picking in the current list clears the selection in the all-cards list, so a button acts
        ' on one list only.
        Assert.Empty(form.ListAllCards.SelectedItems)
        form.Button2.PerformClick()
        ' adios held Spanish in stak1 and French in stak2, so removing it from French zeroes only
        ' stak2.
        Assert.Equal("adios|1|0", Query("select question, stak1, stak2 from card where question = 'adios'"))
        Assert.Equal("bonjour", Items(form.ListCurrentCards))
        Click(form.ListAllCards)
        Assert.Empty(form.ListCurrentCards.SelectedItems)
    End Sub

    <Fact> Sub CreateCardAddsANewQuestionInNoStak()
        Manage(Seed)
        form.Button4.PerformClick()
        Assert.Same(form.tabNewCard, form.TabControl1.SelectedTab)
        Click(form.txtNewQuestion)
        Assert.Equal("", form.txtNewQuestion.Text)
        Assert.Equal("Type Your Answer Here", form.txtNewAnswer.Text)
        ' Clicking the question box cleared its placeholder, so this save has an empty question,
        ' and the count staying at 3 shows that nothing is stored.
        form.Button14.PerformClick()
        Assert.Equal("3", Query("select count(*) from card"))
        form.txtNewQuestion.Text = "hola"
        Replies.Enqueue("OK")
        form.Button14.PerformClick()
        Assert.Equal("You already have a Card with that question. Please rename.", Messages(1))
        form.txtNewQuestion.Text = "gato"
        Click(form.txtNewAnswer)
        form.txtNewAnswer.Text = "cat"
        form.Button14.PerformClick()
        ' A new card starts with 0 in all five Stak slots, so it belongs to no Stak.
        Assert.Equal("gato|cat|0|0|0|0|0", Query("select * from card where question = 'gato'"))
        Assert.Equal("Type Your Question Here", form.txtNewQuestion.Text)
        form.Button16.PerformClick()
        Assert.Equal("adios,bonjour,gato,hola", Items(form.ListAllCards))
    End Sub

    <Fact> Sub EditSavesTheCardUnderAnUnusedQuestion()
        Manage(Seed)
        form.cboStaks.SelectedItem = "Spanish"
        Pick(form.ListCurrentCards, "hola")
        form.Button10.PerformClick()
        Assert.Same(form.tabEditCard, form.TabControl1.SelectedTab)
        ' txtOrigQuestion keeps the card's question as loaded, while txtEditQuestion holds the
        ' text being changed.
        Assert.Equal("hola|hello|hola", form.txtEditQuestion.Text & "|" & form.txtEditAnswer.Text & "|" & form.txtOrigQuestion.Text)
        form.txtEditQuestion.Text = "adios"
        Replies.Enqueue("OK")
        form.Button15.PerformClick()
        Assert.Equal("You already have a Card with that question. Please rename.", Messages(1))
        form.txtEditQuestion.Text = "buenos dias"
        form.txtEditAnswer.Text = "good morning"
        form.Button15.PerformClick()
        ' The row is found by its answer because its question changed, and stak1 still being 1
        ' shows that editing keeps the card in Spanish.
        Assert.Equal("buenos dias|good morning|1", Query("select question, answer, stak1 from card where answer = 'good morning'"))
        Assert.Equal("adios,buenos dias", Items(form.ListCurrentCards))
    End Sub

    <Fact> Sub DeleteRemovesTheSelectedCardsAfterYes()
        Manage(Seed)
        Pick(form.ListAllCards, "hola", "bonjour")
        ' No leaves all three cards, and Yes then deletes both picked cards at once.
        Replies.Enqueue("No")
        form.Button3.PerformClick()
        Assert.Equal("3", Query("select count(*) from card"))
        Replies.Enqueue("Yes")
        form.Button3.PerformClick()
        Assert.Equal("adios", Query("select question from card"))
        Assert.Equal("adios", Items(form.ListAllCards))
    End Sub

    <Fact> Sub FilterAndSearchNarrowAllCards()
        Manage(Seed)
        ' Button12 shows and hides the filter box and the search box, and hiding them at the end
        ' restores the full list.
        form.Button12.PerformClick()
        Assert.True(form.cboFilter.Visible And form.txtSearch.Visible)
        Assert.Equal("All Cards,Empty,French,Spanish", Items(form.cboFilter))
        form.cboFilter.SelectedItem = "French"
        Assert.Equal("French", form.Label8.Text)
        Assert.Equal("adios,bonjour", Items(form.ListAllCards))
        ' Search matches any part of the question in any letter case: BON finds bonjour, o finds
        ' all three cards and LA finds only hola.
        form.txtSearch.Text = "BON"
        Assert.Equal("bonjour", Items(form.ListAllCards))
        form.cboFilter.SelectedItem = "All Cards"
        form.txtSearch.Text = "o"
        Assert.Equal("adios,bonjour,hola", Items(form.ListAllCards))
        form.txtSearch.Text = "LA"
        Assert.Equal("hola", Items(form.ListAllCards))
        form.Button12.PerformClick()
        Assert.False(form.cboFilter.Visible)
        Assert.Equal("adios,bonjour,hola", Items(form.ListAllCards))
    End Sub
End Class
