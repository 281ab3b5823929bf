''' <summary>
''' A test for each action of the Opening Cash screen, then the rules that the actions rest on. Each test
''' works on dates of its own, so none depends on another's data or order.
''' </summary>
Public Class OpeningCashTests
    ''' <summary>
    ''' The tests expect this user to hold all three rights and to appear in the list under the name
    ''' "Cashier".
    ''' </summary>
    Private Const Cashier As String = "CASHIER"

    ''' <summary>
    ''' Saves 100 on the day and returns the new entry's serial for tests that then update or delete
    ''' it. NewDate draws the day at random from about three million days, so the row found for it
    ''' is the one just saved.
    ''' </summary>
    Private Shared Function SavedEntry(ByVal screen As OpeningCashScreen, ByVal day As String) As String
        screen.Click("SaveBtn", day, "100")
        Return screen.Row(day)("opslnohiddden")
    End Function

    <Fact>
    Public Sub Opening_ShowsTodayAZeroAmountTheListAndTheRights()
        Dim screen As New OpeningCashScreen(Cashier)

        ' The screen opens on today's date in dd/MM/yyyy with the invariant culture, the same
        ' format that NewDate produces and Row compares against.
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), screen.Field("dateTxt"))
        Assert.Equal("0", screen.Field("AmountTxt"))
        Assert.Contains("<table id=""tblsearch""", screen.Html)
        Assert.NotNull(screen.Field("SaveBtn"))
        Assert.Equal({"Y", "Y", "Y"}, {screen.Field("hidSaveRight"), screen.Field("hidUpdateRight"), screen.Field("hidDeleteRight")})
        ' The Delete button is hidden on a fresh load, even for a user who has the delete right.
        Assert.Contains("window.$('#DeleteBtn').hide();", screen.Html)
    End Sub

    <Fact>
    Public Sub Save_AddsTheEntryWithTheUsersName()
        Dim screen As New OpeningCashScreen(Cashier)
        Dim day As String = OpeningCashScreen.NewDate()

        screen.Click("SaveBtn", day, "1250.75")

        Assert.Equal("Saved Successfully", screen.Message)
        Dim row = screen.Row(day)
        ' The list shows amounts with two decimals, so 1250.75 stays "1250.75" while 200 and 175.5
        ' come back as "200.00" and "175.50".
        Assert.Equal("1250.75", row("opamnthidden"))
        Assert.Equal("Cashier", row("usnamehidden"))
        Assert.Equal("N", row("cancelhidden"))

        ' A fresh date keeps this refusal from being taken for a duplicate; an empty amount and an
        ' empty date both get the same message.
        screen.Click("SaveBtn", OpeningCashScreen.NewDate(), "")
        Assert.Equal("Invalid Date or Amount", screen.Message)
        screen.Click("SaveBtn", "", "10")
        Assert.Equal("Invalid Date or Amount", screen.Message)
    End Sub

    <Fact>
    Public Sub Save_RefusesADuplicateForTheSameUserAndDateUntilItIsCancelled()
        Dim screen As New OpeningCashScreen(Cashier)
        Dim day As String = OpeningCashScreen.NewDate()
        Dim slno As String = SavedEntry(screen, day)

        screen.Click("SaveBtn", day, "200")
        Assert.Equal("Duplicate Entry", screen.Message)

        ' Deleting only marks the entry cancelled, and cancelled rows are not counted as
        ' duplicates, so saving the same day again passes. Row then gives the last row for that
        ' day in op_slno order.
        screen.Click("DeleteBtn", day, "100", slno)
        screen.Click("SaveBtn", day, "200")
        Assert.Equal("Saved Successfully", screen.Message)
        Assert.Equal("200.00", screen.Row(day)("opamnthidden"))
    End Sub

    <Fact>
    Public Sub Update_ChangesTheEntrysDateAndAmount()
        Dim screen As New OpeningCashScreen(Cashier)
        Dim day As String = OpeningCashScreen.NewDate()
        Dim newDay As String = OpeningCashScreen.NewDate()
        Dim slno As String = SavedEntry(screen, day)

        ' The update rewrites both the date and the amount of the slno's row. The Null check on
        ' the old day shows that no entry is left behind there.
        screen.Click("UpdateBtn", newDay, "175.5", slno)

        Assert.Equal("Updated Successfully", screen.Message)
        Assert.Null(screen.Row(day))
        Assert.Equal("175.50", screen.Row(newDay)("opamnthidden"))

        screen.Click("UpdateBtn", newDay, "abc", slno)
        Assert.Equal("Invalid Date or Amount", screen.Message)
        ' slno defaults to "", so no entry is picked and the screen refuses the update.
        screen.Click("UpdateBtn", newDay, "1")
        Assert.Equal("Cannot be updated", screen.Message)
    End Sub

    <Fact>
    Public Sub Update_RefusesACancelledEntry()
        Dim screen As New OpeningCashScreen(Cashier)
        Dim day As String = OpeningCashScreen.NewDate()
        Dim slno As String = SavedEntry(screen, day)
        screen.Click("DeleteBtn", day, "100", slno)

        ' "C" in chidden marks the picked entry as cancelled. The amount staying at 100.00 shows
        ' that nothing was written.
        screen.Click("UpdateBtn", day, "999", slno, "C")

        Assert.Equal("Deleted entry cannot be updated", screen.Message)
        Assert.Equal("100.00", screen.Row(day)("opamnthidden"))
    End Sub

    <Fact>
    Public Sub Delete_MarksTheEntryCancelled()
        Dim screen As New OpeningCashScreen(Cashier)
        Dim day As String = OpeningCashScreen.NewDate()
        Dim slno As String = SavedEntry(screen, day)

        screen.Click("DeleteBtn", day, "100", slno)

        Assert.Equal("Deleted Successfully", screen.Message)
        Assert.Equal("C", screen.Row(day)("cancelhidden"))
    End Sub

    <Fact>
    Public Sub Delete_WithNoEntryPicked_IsRefused()
        Dim screen As New OpeningCashScreen(Cashier)

        screen.Click("DeleteBtn", OpeningCashScreen.NewDate(), "0")

        Assert.Equal("Cannot be deleted", screen.Message)
    End Sub

    <Theory>
    <InlineData("SaveBtn")>
    <InlineData("UpdateBtn")>
    <InlineData("DeleteBtn")>
    Public Sub AUserWithoutRights_SeesNoSaveAndIsNotPermitted(ByVal button As String)
        ' This user has no rights row, which gives all three rights False. The page therefore
        ' omits SaveBtn and shows "N" in each hidden rights field, yet each button is still posted
        ' with slno "1" to check that the server refuses it.
        Dim screen As New OpeningCashScreen("NORIGHTS")
        Assert.Null(screen.Field("SaveBtn"))
        Assert.Equal({"N", "N", "N"}, {screen.Field("hidSaveRight"), screen.Field("hidUpdateRight"), screen.Field("hidDeleteRight")})

        screen.Click(button, OpeningCashScreen.NewDate(), "100", "1")

        Assert.Equal("Not permitted", screen.Message)
    End Sub

    <Fact>
    Public Sub AnErrorWhileLoading_IsLoggedAndThePageStillAnswers()
        ' Without a sign-in the session holds no user, and reading the rights fails.
        Dim log As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src", "App_Data", "ErrorLog.txt")
        ' The line count taken now lets Skip(before) check only lines written by this request. The
        ' path climbs from the test's output folder to src/App_Data, SaveTextToFile's default
        ' folder, so the site must write to this same tree.
        Dim before As Integer = If(File.Exists(log), File.ReadAllLines(log).Length, 0)

        ' A new HttpClient carries no session cookie, so the session holds no user code.
        Dim response = New HttpClient().GetAsync(OpeningCashScreen.Site & "/IP/OpeningCash.aspx").Result

        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Assert.Contains(File.ReadAllLines(log).Skip(before), Function(line) line.Contains("Method Name : Page_Load"))
    End Sub
End Class
