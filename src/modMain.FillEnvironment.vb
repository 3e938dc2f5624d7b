' Reads environmental template rows from the Environment table of the SQLite database into
' clsEnvironment objects, one per row, and offers two helpers that refresh open windows after data
' changes. FillEnvironment picks a SELECT from the GetWhat keyword, fills a DataTable through a
' SQLiteDataAdapter on the shared SQLConn, then copies each column into the matching property.
' Database nulls become zero, an empty string, DefaultDate or a fixed coat text. RedrawOpenForms
' walks Application.OpenForms and asks each recognised form type to redraw. ReProjectOpenForms
' reruns projections on three module-level form references before redrawing them.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports System.Math
Imports System.Management
Imports System.Reflection
Imports System.Data.SQLite

Partial Module modMain

    ''' <summary>
    ''' Callers must check Count: an unknown GetWhat or no matching rows gives an empty list, while
    ''' a SQLiteException gives a list holding one default clsEnvironment.
    ''' </summary>
    Public Function FillEnvironment(ByVal EnvID As Long, ByVal EnvName As String, ByVal GetWhat As String) As List(Of clsEnvironment)
        'Given the EnvID returns the environmental profile
        'If EnvID = 0 then given the environment name returns the profile. Otherwise it returns profiles for all environments  
        'GetWhat is GetOneEnvTemplate, GetAllEnvTemplates


        'Fill the List


        Dim Env As New List(Of clsEnvironment)

        'Reader
        Dim EnvDT As New DataTable

        'SEARCH FOR SPECIFIED ENVIRONMENT TEMPLATE

        Dim Ecode As String  'SELECT SQL statement
        ' Set only for the name lookup, because that is the only SQL text with a parameter
        ' placeholder.
        Dim ByName As Boolean = False
        Try

            ' Called before SQLConn is handed to the adapter below, which runs its query on that
            ' connection.
            Call modDBFunctions.OpenSQLConnectionWithPW("", "")

            ' GetWhat is matched against the two literal keywords; any other text takes the Case
            ' Else branch.
            Select Case GetWhat
                Case "GetOneEnvTemplate"
                    'we want one environmental template
                    If EnvID > 0 Then
                        ' EnvID is a Long, so concatenation inserts only its digits; for example,
                        ' EnvID 7 gives "SELECT * FROM Environment WHERE EnvID=7;".
                        Ecode = "SELECT * FROM Environment WHERE EnvID=" & EnvID & ";"
                    Else
                        ' An EnvID of zero or below falls through to the name lookup, and every
                        ' row sharing that name is returned, not just the first.
                        Ecode = "SELECT * FROM Environment WHERE EnvName=@EnvName;"
                        ByName = True
                    End If
                Case "GetAllEnvTemplates"
                    'no WHERE clause when returning all templates
                    Ecode = "SELECT * FROM Environment;"
                ' Returns before any query is built or run, so the caller gets the empty list.
                Case Else
                    'return empty list if unsure of what to return
                    Return Env
            End Select


            Dim da As New SQLiteDataAdapter(Ecode, SQLConn)
            If ByName Then
                ' The parameter is added only when ByName is set, since the other two SQL texts
                ' have no @EnvName placeholder to bind.
                da.SelectCommand.Parameters.AddWithValue("@EnvName", EnvName)
            End If
            da.Fill(EnvDT)

            Dim EnvRows As Integer
            EnvRows = EnvDT.Rows.Count
            ' An empty result returns an empty list, not a default environment, unlike the
            ' exception path below.
            If EnvRows < 1 Then 'no matching rows - return empty list
                Return Env
            End If

            Dim DR As DataRow
            Dim i As Integer
            For i = 0 To EnvRows - 1

                ' One clsEnvironment is appended per row, so list index i always matches DataTable
                ' row i, which the With Env.Item(i) block relies on.
                Env.Add(New clsEnvironment(""))
                With Env.Item(i)

                    DR = EnvDT.Rows.Item(i)
                    ' Each column is read by name, so a missing column raises ArgumentException
                    ' from DataRow, which the SQLiteException handler below does not catch.
                    .EnvID = If(IsDBNull(DR.Item("EnvID")), 0, DR.Item("EnvID"))
                    .EnvName = If(IsDBNull(DR.Item("EnvName")), "", DR.Item("EnvName"))
                    .EnvIndex = If(IsDBNull(DR.Item("EnvIndex")), 0, DR.Item("EnvIndex"))
                    ' A null date falls back to DefaultDate rather than zero.
                    .LastUpdateDate = If(IsDBNull(DR.Item("LastUpdateDate")), DefaultDate, DR.Item("LastUpdateDate"))

                    .Notes = If(IsDBNull(DR.Item("Notes")), "", DR.Item("Notes"))

                    ' Each measure has twelve monthly columns, January through December, and each
                    ' null month reads as 0, so afterwards a blank month cannot be told apart from
                    ' a stored zero.
                    .JanTemp = If(IsDBNull(DR.Item("JanTemp")), 0, DR.Item("JanTemp"))
                    .FebTemp = If(IsDBNull(DR.Item("FebTemp")), 0, DR.Item("FebTemp"))
                    .MarTemp = If(IsDBNull(DR.Item("MarTemp")), 0, DR.Item("MarTemp"))
                    .AprTemp = If(IsDBNull(DR.Item("AprTemp")), 0, DR.Item("AprTemp"))
                    .MayTemp = If(IsDBNull(DR.Item("MayTemp")), 0, DR.Item("MayTemp"))
                    .JunTemp = If(IsDBNull(DR.Item("JunTemp")), 0, DR.Item("JunTemp"))
                    .JulTemp = If(IsDBNull(DR.Item("JulTemp")), 0, DR.Item("JulTemp"))
                    .AugTemp = If(IsDBNull(DR.Item("AugTemp")), 0, DR.Item("AugTemp"))
                    .SepTemp = If(IsDBNull(DR.Item("SepTemp")), 0, DR.Item("SepTemp"))
                    .OctTemp = If(IsDBNull(DR.Item("OctTemp")), 0, DR.Item("OctTemp"))
                    .NovTemp = If(IsDBNull(DR.Item("NovTemp")), 0, DR.Item("NovTemp"))
                    .DecTemp = If(IsDBNull(DR.Item("DecTemp")), 0, DR.Item("DecTemp"))

                    ' Wind speed follows the same twelve-column pattern, with null read as 0.
                    .JanWindSpd = If(IsDBNull(DR.Item("JanWindSpd")), 0, DR.Item("JanWindSpd"))
                    .FebWindSpd = If(IsDBNull(DR.Item("FebWindSpd")), 0, DR.Item("FebWindSpd"))
                    .MarWindSpd = If(IsDBNull(DR.Item("MarWindSpd")), 0, DR.Item("MarWindSpd"))
                    .AprWindSpd = If(IsDBNull(DR.Item("AprWindSpd")), 0, DR.Item("AprWindSpd"))
                    .MayWindSpd = If(IsDBNull(DR.Item("MayWindSpd")), 0, DR.Item("MayWindSpd"))
                    .JunWindSpd = If(IsDBNull(DR.Item("JunWindSpd")), 0, DR.Item("JunWindSpd"))
                    .JulWindSpd = If(IsDBNull(DR.Item("JulWindSpd")), 0, DR.Item("JulWindSpd"))
                    .AugWindSpd = If(IsDBNull(DR.Item("AugWindSpd")), 0, DR.Item("AugWindSpd"))
                    .SepWindSpd = If(IsDBNull(DR.Item("SepWindSpd")), 0, DR.Item("SepWindSpd"))
                    .OctWindSpd = If(IsDBNull(DR.Item("OctWindSpd")), 0, DR.Item("OctWindSpd"))
                    .NovWindSpd = If(IsDBNull(DR.Item("NovWindSpd")), 0, DR.Item("NovWindSpd"))
                    .DecWindSpd = If(IsDBNull(DR.Item("DecWindSpd")), 0, DR.Item("DecWindSpd"))

                    ' Mud depth follows the same pattern, with null read as 0.
                    .JanMudDepth = If(IsDBNull(DR.Item("JanMudDepth")), 0, DR.Item("JanMudDepth"))
                    .FebMudDepth = If(IsDBNull(DR.Item("FebMudDepth")), 0, DR.Item("FebMudDepth"))
                    .MarMudDepth = If(IsDBNull(DR.Item("MarMudDepth")), 0, DR.Item("MarMudDepth"))
                    .AprMudDepth = If(IsDBNull(DR.Item("AprMudDepth")), 0, DR.Item("AprMudDepth"))
                    .MayMudDepth = If(IsDBNull(DR.Item("MayMudDepth")), 0, DR.Item("MayMudDepth"))
                    .JunMudDepth = If(IsDBNull(DR.Item("JunMudDepth")), 0, DR.Item("JunMudDepth"))
                    .JulMudDepth = If(IsDBNull(DR.Item("JulMudDepth")), 0, DR.Item("JulMudDepth"))
                    .AugMudDepth = If(IsDBNull(DR.Item("AugMudDepth")), 0, DR.Item("AugMudDepth"))
                    .SepMudDepth = If(IsDBNull(DR.Item("SepMudDepth")), 0, DR.Item("SepMudDepth"))
                    .OctMudDepth = If(IsDBNull(DR.Item("OctMudDepth")), 0, DR.Item("OctMudDepth"))
                    .NovMudDepth = If(IsDBNull(DR.Item("NovMudDepth")), 0, DR.Item("NovMudDepth"))
                    .DecMudDepth = If(IsDBNull(DR.Item("DecMudDepth")), 0, DR.Item("DecMudDepth"))

                    ' Coat condition is stored as text, so a null month gets this fixed label
                    ' instead of 0; it is declared inside the loop and recreated for each row.
                    Dim DfltCoatCondText As String = "Clean and Dry"
                    .JanCoatCond = If(IsDBNull(DR.Item("JanCoatCond")), DfltCoatCondText, DR.Item("JanCoatCond"))
                    .FebCoatCond = If(IsDBNull(DR.Item("FebCoatCond")), DfltCoatCondText, DR.Item("FebCoatCond"))
                    .MarCoatCond = If(IsDBNull(DR.Item("MarCoatCond")), DfltCoatCondText, DR.Item("MarCoatCond"))
                    .AprCoatCond = If(IsDBNull(DR.Item("AprCoatCond")), DfltCoatCondText, DR.Item("AprCoatCond"))
                    .MayCoatCond = If(IsDBNull(DR.Item("MayCoatCond")), DfltCoatCondText, DR.Item("MayCoatCond"))
                    .JunCoatCond = If(IsDBNull(DR.Item("JunCoatCond")), DfltCoatCondText, DR.Item("JunCoatCond"))
                    .JulCoatCond = If(IsDBNull(DR.Item("JulCoatCond")), DfltCoatCondText, DR.Item("JulCoatCond"))
                    .AugCoatCond = If(IsDBNull(DR.Item("AugCoatCond")), DfltCoatCondText, DR.Item("AugCoatCond"))
                    .SepCoatCond = If(IsDBNull(DR.Item("SepCoatCond")), DfltCoatCondText, DR.Item("SepCoatCond"))
                    .OctCoatCond = If(IsDBNull(DR.Item("OctCoatCond")), DfltCoatCondText, DR.Item("OctCoatCond"))
                    .NovCoatCond = If(IsDBNull(DR.Item("NovCoatCond")), DfltCoatCondText, DR.Item("NovCoatCond"))
                    .DecCoatCond = If(IsDBNull(DR.Item("DecCoatCond")), DfltCoatCondText, DR.Item("DecCoatCond"))

                    ' Hair depth follows the same twelve-column pattern, with null read as 0.
                    .JanHairDepth = If(IsDBNull(DR.Item("JanHairDepth")), 0, DR.Item("JanHairDepth"))
                    .FebHairDepth = If(IsDBNull(DR.Item("FebHairDepth")), 0, DR.Item("FebHairDepth"))
                    .MarHairDepth = If(IsDBNull(DR.Item("MarHairDepth")), 0, DR.Item("MarHairDepth"))
                    .AprHairDepth = If(IsDBNull(DR.Item("AprHairDepth")), 0, DR.Item("AprHairDepth"))
                    .MayHairDepth = If(IsDBNull(DR.Item("MayHairDepth")), 0, DR.Item("MayHairDepth"))
                    .JunHairDepth = If(IsDBNull(DR.Item("JunHairDepth")), 0, DR.Item("JunHairDepth"))
                    .JulHairDepth = If(IsDBNull(DR.Item("JulHairDepth")), 0, DR.Item("JulHairDepth"))
                    .AugHairDepth = If(IsDBNull(DR.Item("AugHairDepth")), 0, DR.Item("AugHairDepth"))
                    .SepHairDepth = If(IsDBNull(DR.Item("SepHairDepth")), 0, DR.Item("SepHairDepth"))
                    .OctHairDepth = If(IsDBNull(DR.Item("OctHairDepth")), 0, DR.Item("OctHairDepth"))
                    .NovHairDepth = If(IsDBNull(DR.Item("NovHairDepth")), 0, DR.Item("NovHairDepth"))
                    .DecHairDepth = If(IsDBNull(DR.Item("DecHairDepth")), 0, DR.Item("DecHairDepth"))

                End With ' Environment

            Next i

        Catch Excpt As SQLiteException
            Dim R As Integer
            R = MessageBox.Show(RM.GetString("An error occurred when retrieving an Environmental Template from the database.") & vbCrLf & vbCrLf &
            RM.GetString("The exception was:") & vbCrLf & vbCrLf & Excpt.Message & vbCrLf & vbCrLf &
            RM.GetString("Please try again."), "Error Retrieving Template from Database",
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

            ' Rows already added before the failure are discarded, so the caller gets exactly one
            ' default clsEnvironment instead of a partly filled list.
            Env.Clear()
            Env.Add(New clsEnvironment("")) 'default environment
            Return Env

        End Try

        ' Reached only when every row has been copied, with one list entry per returned row.
        Return Env

    End Function

    ''' <summary>
    ''' Each If is tested on its own, so a form matching none of the seven types is skipped, and
    ''' every open instance of a matching type is refreshed.
    ''' </summary>
    Public Sub RedrawOpenForms()
        'Sub to redraw the most commonly used open forms with this routine

        For Each f As Form In Application.OpenForms

            ' Each form type exposes its own refresh method, so the form is cast to its concrete
            ' type before the call.
            If TypeOf f Is frmEconomics Then
                Dim EF = DirectCast(f, frmEconomics)
                EF.DrawForm()
            End If

            If TypeOf f Is frmRecipesbyGroup Then
                Dim SF = DirectCast(f, frmRecipesbyGroup)
                SF.ReDrawForm()
            End If


            If TypeOf f Is frmCattleGroupsMultiTabSpread Then
                'draw / redraw the spreadsheets
                Dim CG = DirectCast(f, frmCattleGroupsMultiTabSpread)
                CG.DrawForm()
            End If

            ' The template designer is refreshed by rerunning SetUp_Templates with an empty
            ' argument rather than by a draw method.
            If TypeOf f Is frmMonthlyEnvironmentalTemplateDesigner Then
                Dim EF = DirectCast(f, frmMonthlyEnvironmentalTemplateDesigner)
                EF.SetUp_Templates("")
            End If

            If TypeOf f Is frmDaySteps Then
                Dim DS = DirectCast(f, frmDaySteps)
                DS.DrawForm()
            End If

            If TypeOf f Is frmFeeds Then
                Dim F1 = DirectCast(f, frmFeeds)
                F1.ReDrawForm()
            End If

            If TypeOf f Is frmFeedPricing Then
                Dim FP = DirectCast(f, frmFeedPricing)
                FP.ReDrawForm()
            End If

        Next f

    End Sub

    ''' <summary>
    ''' Works through three module-level form references rather than Application.OpenForms, so only
    ''' those instances are refreshed. Each runs its projections first so that the following redraw
    ''' shows the new results.
    ''' </summary>
    Public Sub ReProjectOpenForms()

        If Not IsNothing(FormCattleGroups) Then
            ' A form whose window handle has not been created, or has been destroyed, is skipped,
            ' so projection and drawing run only on a live window.
            If FormCattleGroups.IsHandleCreated Then
                FormCattleGroups.RunProjections()
                FormCattleGroups.ReDrawForm()
            End If
        End If

        If Not IsNothing(FormSimulation) Then
            If FormSimulation.IsHandleCreated Then
                FormSimulation.RunProjections()
                FormSimulation.ReDrawForm()
            End If
        End If

        If Not IsNothing(FormDaySteps) Then
            If FormDaySteps.IsHandleCreated Then
                FormDaySteps.RunProjections()
                ' This form is refreshed with DrawForm, the same method RedrawOpenForms calls for
                ' frmDaySteps, not ReDrawForm.
                FormDaySteps.DrawForm()
            End If
        End If

    End Sub

End Module
