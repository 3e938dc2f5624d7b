''' <summary>
''' The add, edit and delete path of the Economic Templates screen, run through the program's own
''' database routines on a copy of the empty-feedlot template.
''' </summary>
Public Class EconomicsTests

    <Fact>
    Public Sub AddEditAndDeleteAnEconomicTemplate()
        Using DB As New TestFeedlot()
            Assert.Equal(System.Data.ConnectionState.Open, SQLConn.State)

            ' Add a copy of a template, as the Copy button does. DBAddEconomics fills in EconID.
            Dim Econ As New clsEconomics(New clsEconomics("Test Prices", #1/15/2024#), "Test Copy")
            DBAddEconomics(Econ.EconName, Econ.EconDate, Econ)
            Assert.True(Econ.EconID > 0)

            ' Edit a per-weight price, the notes and the name, as the grid, notes box and Rename do.
            DBEditEconomics(Econ.EconName, Econ.EconDate, "PurchasePrice", 2.25!, Econ.EconID)
            DBEditEconomics(Econ.EconName, Econ.EconDate, "Notes", "Steers' prices", Econ.EconID)
            DBEditEconomics(Econ.EconName, Econ.EconDate, "EconName", "Renamed", Econ.EconID)

            Dim Stored As clsEconomics = FillEconomics(0L, "", CStr(DefaultDate), DBGetWhichRows.AllRows).Single(Function(x) x.EconID = Econ.EconID)
            Assert.Equal("Renamed", Stored.EconName)
            Assert.Equal(#1/15/2024#, Stored.EconDate.Date)
            Assert.Equal(2.25!, Stored.PurchasePrice)
            Assert.Equal("Steers' prices", Stored.Notes)

            DBDeleteEconomics(Stored.EconName, Stored.EconDate, Stored.EconID)
            Assert.DoesNotContain(FillEconomics(0L, "", CStr(DefaultDate), DBGetWhichRows.AllRows), Function(x) x.EconID = Econ.EconID)
        End Using
    End Sub

    ''' <summary>
    ''' Rename on the Economic Templates screen: another template's name is asked for again, the
    ''' template's own name is taken.
    ''' </summary>
    <Fact>
    Public Sub RenameRefusesAnotherTemplatesNameButTakesItsOwn()
        Using DB As New TestFeedlot()
            Dim Spring As New clsEconomics("Spring Prices", #3/1/2024#)
            DBAddEconomics(Spring.EconName, Spring.EconDate, Spring)
            DBAddEconomics("Fall Prices", #9/1/2024#, New clsEconomics("Fall Prices", #9/1/2024#))
            currentFarm = DB.DBFile
            Try
                OnScreen(Of frmEconomics)(
                    Sub(Settings) Settings.CurrentEconomicsID = CInt(Spring.EconID),
                    Sub(Screen)
                        Dim Prompts = Answering(Sub() Screen.TSBRenameEconomics.PerformClick(), "Fall Prices|OK", "Spring Prices|OK")
                        Assert.Equal(2, Prompts.Count)
                        Assert.Equal({"Fall Prices", "Spring Prices"}, FillEconomics(0L, "", CStr(DefaultDate), DBGetWhichRows.AllRows).Select(Function(x) x.EconName).OrderBy(Function(n) n))
                    End Sub)
            Finally
                currentFarm = ""
            End Try
        End Using
    End Sub

End Class
