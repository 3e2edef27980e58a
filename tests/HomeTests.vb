''' <summary>
''' Checks the Home tab's Stak buttons and Export and Import on the seeded data. Names go into the
''' input dialog through Replies: a reply that matches no button caption is typed into the box and
''' accepted. When a name is taken, the warning is answered with OK and the input box asks again, so
''' the replies are used in the order they are queued.
''' </summary>
Public Class HomeTests
    Inherits FormTest

    <Fact> Sub NewStakTakesAnUnusedName()
        Start(Seed)
        ' An empty name adds no Stak and leaves the list as it was.
        Replies.Enqueue("")
        form.btnnew.PerformClick()
        Assert.Equal("Empty,French,Spanish", Items(form.listStaks))
        For Each reply As String In {"Spanish", "OK", "German"}
            Replies.Enqueue(reply)
        Next
        form.btnnew.PerformClick()
        Assert.Equal("You already have a Stak by that name. Please rename.", Messages(1))
        Assert.Equal("Empty,French,German,Spanish", Items(form.listStaks))
    End Sub

    <Fact> Sub RenameStakTakesAnUnusedName()
        Start(Seed)
        form.listStaks.SelectedItem = "French"
        For Each reply As String In {"Spanish", "OK", "Francais"}
            Replies.Enqueue(reply)
        Next
        form.btnrename.PerformClick()
        Assert.Equal("You already have a Stak by that name. Please rename.", Messages(1))
        Assert.Equal("Empty,Francais,Spanish", Items(form.listStaks))
        ' Renaming keeps stakid 2, so every card slot holding 2 stays with the renamed Stak.
        Assert.Equal("2", Query("select stakid from stak where stakname = 'Francais'"))
    End Sub

    <Fact> Sub DeleteStakEmptiesOnlyTheSlotsThatHeldIt()
        Start(Seed)
        form.listStaks.SelectedItem = "French"
        Replies.Enqueue("No")
        form.btndelete.PerformClick()
        Assert.Equal("Empty,French,Spanish", Items(form.listStaks))
        Replies.Enqueue("Yes")
        form.btndelete.PerformClick()
        Assert.Equal("Empty,Spanish", Items(form.listStaks))
        ' Deleting French (2) zeroes adios's stak2 and bonjour's stak1, while the 1s for Spanish
        ' remain.
        Assert.Equal("hola|1|0;adios|1|0;bonjour|0|0", Query("select question, stak1, stak2 from card"))
    End Sub

    <Fact> Sub ExportThenImportBringsTheStakBack()
        ' The texts hold double quotes, a line feed, a CR LF pair and a comma, so the round trip
        ' covers characters the .stak file must carry. The quote doubling on the next line is only
        ' for the SQL literal.
        Dim question As String = "say ""hi""" & vbLf & "twice", answer As String = "line1" & vbCrLf & """x"", y"
        Start(Seed, "insert into card values ('" & question.Replace("'", "''") & "', '" & answer & "', 2, 0, 0, 0, 0)")
        Dim stakfile As String = Path.Combine(Data, "french.stak")
        File.Delete(stakfile)
        ' Button8 (More) shows the Export and Import buttons, and the file path is typed into each
        ' file dialog from Replies.
        form.Button8.PerformClick()
        form.listStaks.SelectedItem = "French"
        Replies.Enqueue(stakfile)
        form.Button6.PerformClick()
        ' Deletes bonjour and the quoted card, whose stak1 is 2. adios stays because its stak1 is
        ' 1.
        Query("delete from stak where stakname = 'French'; delete from card where stak1 = 2")
        Replies.Enqueue(stakfile)
        form.Button5.PerformClick()
        Assert.Equal("Empty,French,Spanish", Items(form.listStaks))
        ' The imported Stak gets stakid 4, the next after 3, so bonjour and the quoted card return
        ' with stak1 = 4. adios is already in the table, so it takes 4 in stak3, its first free
        ' slot.
        Assert.Equal("hola|hello|1|0|0;adios|bye|1|2|4;bonjour|hello|4|0|0;" & question & "|" & answer & "|4|0|0", Query("select question, answer, stak1, stak2, stak3 from card"))
        Replies.Enqueue(stakfile)
        Replies.Enqueue("OK")
        form.Button5.PerformClick()
        Assert.Equal("You already have a Stak by that name. Please rename.", Messages(1))
    End Sub
End Class
