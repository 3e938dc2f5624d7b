Option Strict Off
Option Explicit On

Namespace _JALNENEX_Feedlot_EmptyDataSetTableAdapters
    
    Partial Public Class EnvironmentTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal EnvName As String, ByVal EnvIndex As Global.System.Nullable(Of Short), ByVal LastUpdateDate As Global.System.Nullable(Of Date), ByVal Notes As String, ByVal JanTemp As Global.System.Nullable(Of Single), ByVal FebTemp As Global.System.Nullable(Of Single), ByVal MarTemp As Global.System.Nullable(Of Single), ByVal AprTemp As Global.System.Nullable(Of Single), ByVal MayTemp As Global.System.Nullable(Of Single), ByVal JunTemp As Global.System.Nullable(Of Single), ByVal JulTemp As Global.System.Nullable(Of Single), ByVal AugTemp As Global.System.Nullable(Of Single), ByVal SepTemp As Global.System.Nullable(Of Single), ByVal OctTemp As Global.System.Nullable(Of Single), ByVal NovTemp As Global.System.Nullable(Of Single), ByVal DecTemp As Global.System.Nullable(Of Single), ByVal JanWindSpd As Global.System.Nullable(Of Single), ByVal FebWindSpd As Global.System.Nullable(Of Single), ByVal MarWindSpd As Global.System.Nullable(Of Single), ByVal AprWindSpd As Global.System.Nullable(Of Single), ByVal MayWindSpd As Global.System.Nullable(Of Single), ByVal JunWindSpd As Global.System.Nullable(Of Single), ByVal JulWindSpd As Global.System.Nullable(Of Single), ByVal AugWindSpd As Global.System.Nullable(Of Single), ByVal SepWindSpd As Global.System.Nullable(Of Single), ByVal OctWindSpd As Global.System.Nullable(Of Single), ByVal NovWindSpd As Global.System.Nullable(Of Single), ByVal DecWindSpd As Global.System.Nullable(Of Single), ByVal JanMudDepth As Global.System.Nullable(Of Single), ByVal FebMudDepth As Global.System.Nullable(Of Single), ByVal MarMudDepth As Global.System.Nullable(Of Single), ByVal AprMudDepth As Global.System.Nullable(Of Single), ByVal MayMudDepth As Global.System.Nullable(Of Single), ByVal JunMudDepth As Global.System.Nullable(Of Single), ByVal JulMudDepth As Global.System.Nullable(Of Single), ByVal AugMudDepth As Global.System.Nullable(Of Single), ByVal SepMudDepth As Global.System.Nullable(Of Single), ByVal OctMudDepth As Global.System.Nullable(Of Single), ByVal NovMudDepth As Global.System.Nullable(Of Single), ByVal DecMudDepth As Global.System.Nullable(Of Single), ByVal JanCoatCond As String, ByVal FebCoatCond As String, ByVal MarCoatCond As String, ByVal AprCoatCond As String, ByVal MayCoatCond As String, ByVal JunCoatCond As String, ByVal JulCoatCond As String, ByVal AugCoatCond As String, ByVal SepCoatCond As String, ByVal OctCoatCond As String, ByVal NovCoatCond As String, ByVal DecCoatCond As String, ByVal JanHairDepth As Global.System.Nullable(Of Single), ByVal FebHairDepth As Global.System.Nullable(Of Single), ByVal MarHairDepth As Global.System.Nullable(Of Single), ByVal AprHairDepth As Global.System.Nullable(Of Single), ByVal MayHairDepth As Global.System.Nullable(Of Single), ByVal JunHairDepth As Global.System.Nullable(Of Single), ByVal JulHairDepth As Global.System.Nullable(Of Single), ByVal AugHairDepth As Global.System.Nullable(Of Single), ByVal SepHairDepth As Global.System.Nullable(Of Single), ByVal OctHairDepth As Global.System.Nullable(Of Single), ByVal NovHairDepth As Global.System.Nullable(Of Single), ByVal DecHairDepth As Global.System.Nullable(Of Single)) As Integer
            If (EnvName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(EnvName,String)
            End If
            If (EnvIndex.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(EnvIndex.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (LastUpdateDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(LastUpdateDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Notes Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Notes,String)
            End If
            If (JanTemp.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(JanTemp.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (FebTemp.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(FebTemp.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (MarTemp.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(MarTemp.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (AprTemp.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(AprTemp.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (MayTemp.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(MayTemp.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (JunTemp.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(JunTemp.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (JulTemp.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(JulTemp.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (AugTemp.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(AugTemp.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (SepTemp.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(SepTemp.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (OctTemp.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(OctTemp.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (NovTemp.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(NovTemp.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (DecTemp.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(DecTemp.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (JanWindSpd.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(JanWindSpd.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (FebWindSpd.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(FebWindSpd.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (MarWindSpd.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(MarWindSpd.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (AprWindSpd.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(AprWindSpd.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (MayWindSpd.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(MayWindSpd.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (JunWindSpd.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(JunWindSpd.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (JulWindSpd.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(JulWindSpd.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (AugWindSpd.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(AugWindSpd.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (SepWindSpd.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(SepWindSpd.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (OctWindSpd.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(OctWindSpd.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (NovWindSpd.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(NovWindSpd.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (DecWindSpd.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(DecWindSpd.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (JanMudDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(JanMudDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (FebMudDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(FebMudDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (MarMudDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(MarMudDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (AprMudDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(AprMudDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (MayMudDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(MayMudDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (JunMudDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(JunMudDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (JulMudDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(JulMudDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (AugMudDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(AugMudDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (SepMudDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(SepMudDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (OctMudDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(OctMudDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (NovMudDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(NovMudDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (DecMudDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(DecMudDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (JanCoatCond Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(JanCoatCond,String)
            End If
            If (FebCoatCond Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(FebCoatCond,String)
            End If
            If (MarCoatCond Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(MarCoatCond,String)
            End If
            If (AprCoatCond Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(AprCoatCond,String)
            End If
            If (MayCoatCond Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(MayCoatCond,String)
            End If
            If (JunCoatCond Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(JunCoatCond,String)
            End If
            If (JulCoatCond Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(JulCoatCond,String)
            End If
            If (AugCoatCond Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(AugCoatCond,String)
            End If
            If (SepCoatCond Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(SepCoatCond,String)
            End If
            If (OctCoatCond Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(OctCoatCond,String)
            End If
            If (NovCoatCond Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(NovCoatCond,String)
            End If
            If (DecCoatCond Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(DecCoatCond,String)
            End If
            If (JanHairDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(JanHairDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            If (FebHairDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(FebHairDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (MarHairDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(MarHairDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            If (AprHairDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(AprHairDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (MayHairDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(MayHairDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            End If
            If (JunHairDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(JunHairDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (JulHairDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(JulHairDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (AugHairDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(AugHairDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (SepHairDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(SepHairDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (OctHairDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(OctHairDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (NovHairDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(62).Value = CType(NovHairDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(62).Value = Global.System.DBNull.Value
            End If
            If (DecHairDepth.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(DecHairDepth.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
