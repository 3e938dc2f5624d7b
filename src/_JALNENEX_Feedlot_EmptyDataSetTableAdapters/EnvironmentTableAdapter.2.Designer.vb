Option Strict Off
Option Explicit On

Namespace _JALNENEX_Feedlot_EmptyDataSetTableAdapters
    
    Partial Public Class EnvironmentTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update( _
                    ByVal EnvName As String,  _
                    ByVal EnvIndex As Global.System.Nullable(Of Short),  _
                    ByVal LastUpdateDate As Global.System.Nullable(Of Date),  _
                    ByVal Notes As String,  _
                    ByVal JanTemp As Global.System.Nullable(Of Single),  _
                    ByVal FebTemp As Global.System.Nullable(Of Single),  _
                    ByVal MarTemp As Global.System.Nullable(Of Single),  _
                    ByVal AprTemp As Global.System.Nullable(Of Single),  _
                    ByVal MayTemp As Global.System.Nullable(Of Single),  _
                    ByVal JunTemp As Global.System.Nullable(Of Single),  _
                    ByVal JulTemp As Global.System.Nullable(Of Single),  _
                    ByVal AugTemp As Global.System.Nullable(Of Single),  _
                    ByVal SepTemp As Global.System.Nullable(Of Single),  _
                    ByVal OctTemp As Global.System.Nullable(Of Single),  _
                    ByVal NovTemp As Global.System.Nullable(Of Single),  _
                    ByVal DecTemp As Global.System.Nullable(Of Single),  _
                    ByVal JanWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal FebWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal MarWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal AprWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal MayWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal JunWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal JulWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal AugWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal SepWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal OctWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal NovWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal DecWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal JanMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal FebMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal MarMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal AprMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal MayMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal JunMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal JulMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal AugMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal SepMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal OctMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal NovMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal DecMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal JanCoatCond As String,  _
                    ByVal FebCoatCond As String,  _
                    ByVal MarCoatCond As String,  _
                    ByVal AprCoatCond As String,  _
                    ByVal MayCoatCond As String,  _
                    ByVal JunCoatCond As String,  _
                    ByVal JulCoatCond As String,  _
                    ByVal AugCoatCond As String,  _
                    ByVal SepCoatCond As String,  _
                    ByVal OctCoatCond As String,  _
                    ByVal NovCoatCond As String,  _
                    ByVal DecCoatCond As String,  _
                    ByVal JanHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal FebHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal MarHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal AprHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal MayHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal JunHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal JulHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal AugHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal SepHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal OctHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal NovHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal DecHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_EnvID As Integer,  _
                    ByVal Original_EnvName As String,  _
                    ByVal Original_EnvIndex As Global.System.Nullable(Of Short),  _
                    ByVal Original_LastUpdateDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_JanTemp As Global.System.Nullable(Of Single),  _
                    ByVal Original_FebTemp As Global.System.Nullable(Of Single),  _
                    ByVal Original_MarTemp As Global.System.Nullable(Of Single),  _
                    ByVal Original_AprTemp As Global.System.Nullable(Of Single),  _
                    ByVal Original_MayTemp As Global.System.Nullable(Of Single),  _
                    ByVal Original_JunTemp As Global.System.Nullable(Of Single),  _
                    ByVal Original_JulTemp As Global.System.Nullable(Of Single),  _
                    ByVal Original_AugTemp As Global.System.Nullable(Of Single),  _
                    ByVal Original_SepTemp As Global.System.Nullable(Of Single),  _
                    ByVal Original_OctTemp As Global.System.Nullable(Of Single),  _
                    ByVal Original_NovTemp As Global.System.Nullable(Of Single),  _
                    ByVal Original_DecTemp As Global.System.Nullable(Of Single),  _
                    ByVal Original_JanWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal Original_FebWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal Original_MarWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal Original_AprWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal Original_MayWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal Original_JunWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal Original_JulWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal Original_AugWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal Original_SepWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal Original_OctWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal Original_NovWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal Original_DecWindSpd As Global.System.Nullable(Of Single),  _
                    ByVal Original_JanMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_FebMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_MarMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_AprMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_MayMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_JunMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_JulMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_AugMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_SepMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_OctMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_NovMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_DecMudDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_JanCoatCond As String,  _
                    ByVal Original_FebCoatCond As String,  _
                    ByVal Original_MarCoatCond As String,  _
                    ByVal Original_AprCoatCond As String,  _
                    ByVal Original_MayCoatCond As String,  _
                    ByVal Original_JunCoatCond As String,  _
                    ByVal Original_JulCoatCond As String,  _
                    ByVal Original_AugCoatCond As String,  _
                    ByVal Original_SepCoatCond As String,  _
                    ByVal Original_OctCoatCond As String,  _
                    ByVal Original_NovCoatCond As String,  _
                    ByVal Original_DecCoatCond As String,  _
                    ByVal Original_JanHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_FebHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_MarHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_AprHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_MayHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_JunHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_JulHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_AugHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_SepHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_OctHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_NovHairDepth As Global.System.Nullable(Of Single),  _
                    ByVal Original_DecHairDepth As Global.System.Nullable(Of Single)) As Integer
            If (EnvName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(EnvName,String)
            End If
            If (EnvIndex.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(EnvIndex.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (LastUpdateDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(LastUpdateDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Notes Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Notes,String)
            End If
            If (JanTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(JanTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (FebTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(FebTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (MarTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(MarTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (AprTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(AprTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (MayTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(MayTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (JunTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(JunTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (JulTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(JulTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (AugTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(AugTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (SepTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(SepTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (OctTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(OctTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (NovTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(NovTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (DecTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(DecTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (JanWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(JanWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (FebWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(FebWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (MarWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(MarWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (AprWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(AprWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (MayWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(MayWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (JunWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(JunWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (JulWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(JulWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (AugWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(AugWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (SepWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(SepWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (OctWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(OctWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (NovWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(NovWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (DecWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(DecWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (JanMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(JanMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (FebMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(FebMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (MarMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(MarMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (AprMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(AprMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (MayMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(MayMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (JunMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(JunMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (JulMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(JulMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (AugMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(AugMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (SepMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(SepMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (OctMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(OctMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (NovMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(NovMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (DecMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(DecMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (JanCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(JanCoatCond,String)
            End If
            If (FebCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(FebCoatCond,String)
            End If
            If (MarCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(MarCoatCond,String)
            End If
            If (AprCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(AprCoatCond,String)
            End If
            If (MayCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(MayCoatCond,String)
            End If
            If (JunCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(JunCoatCond,String)
            End If
            If (JulCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(JulCoatCond,String)
            End If
            If (AugCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(AugCoatCond,String)
            End If
            If (SepCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(SepCoatCond,String)
            End If
            If (OctCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(OctCoatCond,String)
            End If
            If (NovCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(NovCoatCond,String)
            End If
            If (DecCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(DecCoatCond,String)
            End If
            If (JanHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(JanHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            If (FebHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(FebHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (MarHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(MarHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            If (AprHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(AprHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (MayHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(MayHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            End If
            If (JunHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(JunHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (JulHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(JulHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (AugHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(AugHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (SepHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(SepHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (OctHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(OctHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (NovHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(NovHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            End If
            If (DecHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(DecHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Original_EnvID,Integer)
            If (Original_EnvName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Original_EnvName,String)
            End If
            If (Original_EnvIndex.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Original_EnvIndex.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            If (Original_LastUpdateDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(Original_LastUpdateDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (Original_JanTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(Original_JanTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(72).Value = Global.System.DBNull.Value
            End If
            If (Original_FebTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(Original_FebTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(74).Value = Global.System.DBNull.Value
            End If
            If (Original_MarTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Original_MarTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(76).Value = Global.System.DBNull.Value
            End If
            If (Original_AprTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(Original_AprTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(78).Value = Global.System.DBNull.Value
            End If
            If (Original_MayTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(Original_MayTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(80).Value = Global.System.DBNull.Value
            End If
            If (Original_JunTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(Original_JunTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(82).Value = Global.System.DBNull.Value
            End If
            If (Original_JulTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(Original_JulTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(84).Value = Global.System.DBNull.Value
            End If
            If (Original_AugTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(Original_AugTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(86).Value = Global.System.DBNull.Value
            End If
            If (Original_SepTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(Original_SepTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(88).Value = Global.System.DBNull.Value
            End If
            If (Original_OctTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(Original_OctTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(90).Value = Global.System.DBNull.Value
            End If
            If (Original_NovTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(Original_NovTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(92).Value = Global.System.DBNull.Value
            End If
            If (Original_DecTemp.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(Original_DecTemp.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(94).Value = Global.System.DBNull.Value
            End If
            If (Original_JanWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(Original_JanWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(96).Value = Global.System.DBNull.Value
            End If
            If (Original_FebWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(Original_FebWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(98).Value = Global.System.DBNull.Value
            End If
            If (Original_MarWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(Original_MarWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(100).Value = Global.System.DBNull.Value
            End If
            If (Original_AprWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(Original_AprWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = Global.System.DBNull.Value
            End If
            If (Original_MayWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(Original_MayWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(104).Value = Global.System.DBNull.Value
            End If
            If (Original_JunWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(Original_JunWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = Global.System.DBNull.Value
            End If
            If (Original_JulWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(Original_JulWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = Global.System.DBNull.Value
            End If
            If (Original_AugWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(Original_AugWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = Global.System.DBNull.Value
            End If
            If (Original_SepWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(Original_SepWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = Global.System.DBNull.Value
            End If
            If (Original_OctWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(Original_OctWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(114).Value = Global.System.DBNull.Value
            End If
            If (Original_NovWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(Original_NovWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(116).Value = Global.System.DBNull.Value
            End If
            If (Original_DecWindSpd.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(Original_DecWindSpd.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(118).Value = Global.System.DBNull.Value
            End If
            If (Original_JanMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(Original_JanMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(120).Value = Global.System.DBNull.Value
            End If
            If (Original_FebMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(Original_FebMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(122).Value = Global.System.DBNull.Value
            End If
            If (Original_MarMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(Original_MarMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(124).Value = Global.System.DBNull.Value
            End If
            If (Original_AprMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(Original_AprMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = Global.System.DBNull.Value
            End If
            If (Original_MayMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(Original_MayMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = Global.System.DBNull.Value
            End If
            If (Original_JunMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(Original_JunMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = Global.System.DBNull.Value
            End If
            If (Original_JulMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(Original_JulMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(132).Value = Global.System.DBNull.Value
            End If
            If (Original_AugMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(Original_AugMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = Global.System.DBNull.Value
            End If
            If (Original_SepMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(Original_SepMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = Global.System.DBNull.Value
            End If
            If (Original_OctMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(Original_OctMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = Global.System.DBNull.Value
            End If
            If (Original_NovMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(Original_NovMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = Global.System.DBNull.Value
            End If
            If (Original_DecMudDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(Original_DecMudDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = Global.System.DBNull.Value
            End If
            If (Original_JanCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(144).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(Original_JanCoatCond,String)
            End If
            If (Original_FebCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(146).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(Original_FebCoatCond,String)
            End If
            If (Original_MarCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(148).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(Original_MarCoatCond,String)
            End If
            If (Original_AprCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(Original_AprCoatCond,String)
            End If
            If (Original_MayCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(Original_MayCoatCond,String)
            End If
            If (Original_JunCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(Original_JunCoatCond,String)
            End If
            If (Original_JulCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(Original_JulCoatCond,String)
            End If
            If (Original_AugCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(Original_AugCoatCond,String)
            End If
            If (Original_SepCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(Original_SepCoatCond,String)
            End If
            If (Original_OctCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = CType(Original_OctCoatCond,String)
            End If
            If (Original_NovCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(164).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(164).Value = CType(Original_NovCoatCond,String)
            End If
            If (Original_DecCoatCond Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(166).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(166).Value = CType(Original_DecCoatCond,String)
            End If
            If (Original_JanHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(168).Value = CType(Original_JanHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(168).Value = Global.System.DBNull.Value
            End If
            If (Original_FebHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(170).Value = CType(Original_FebHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(170).Value = Global.System.DBNull.Value
            End If
            If (Original_MarHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(172).Value = CType(Original_MarHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(172).Value = Global.System.DBNull.Value
            End If
            If (Original_AprHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(173).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(174).Value = CType(Original_AprHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(173).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(174).Value = Global.System.DBNull.Value
            End If
            If (Original_MayHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(175).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(176).Value = CType(Original_MayHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(175).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(176).Value = Global.System.DBNull.Value
            End If
            If (Original_JunHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(177).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(178).Value = CType(Original_JunHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(177).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(178).Value = Global.System.DBNull.Value
            End If
            If (Original_JulHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(179).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(180).Value = CType(Original_JulHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(179).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(180).Value = Global.System.DBNull.Value
            End If
            If (Original_AugHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(182).Value = CType(Original_AugHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(182).Value = Global.System.DBNull.Value
            End If
            If (Original_SepHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(184).Value = CType(Original_SepHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(184).Value = Global.System.DBNull.Value
            End If
            If (Original_OctHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(186).Value = CType(Original_OctHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(186).Value = Global.System.DBNull.Value
            End If
            If (Original_NovHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(187).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(188).Value = CType(Original_NovHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(187).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(188).Value = Global.System.DBNull.Value
            End If
            If (Original_DecHairDepth.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(189).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(190).Value = CType(Original_DecHairDepth.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(189).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(190).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
