Module modComboBoxes

    ''' <summary>
    ''' Fills the combo with two localized entries. SelectedItem takes a stored code such as
    ''' "perDM", not display text; a code not listed below, including the default, selects % As-Fed.
    ''' </summary>
    Public Sub PopulateRecipeDefinedByCombo(ByRef DefinedByCombo As ComboBox,
                                            Optional SelectedItem As String = "perAF")

        'subroutine - 20200807-5.2.6
        'Populate a combo box with items indicating how nutrient amounts can be defined.


        With DefinedByCombo.Items
            ' Clear first so repeated calls rebuild the list instead of appending duplicate
            ' entries.
            .Clear()
            .Add(RM.GetString("% Dry Matter"))
            .Add(RM.GetString("% As-Fed"))
        End With

        ' The combo holds localized strings, so each code is turned into the same RM.GetString
        ' text that was added above; selection matches only when both use the same resource key.
        Select Case SelectedItem
            Case "perDM" : DefinedByCombo.SelectedItem = RM.GetString("% Dry Matter")
            Case "perAF" : DefinedByCombo.SelectedItem = RM.GetString("% As-Fed")
            Case "AmtDM" : DefinedByCombo.SelectedItem = RM.GetString("Amount Dry Matter")
            Case "AmtAF" : DefinedByCombo.SelectedItem = RM.GetString("Amount As-Fed")
            Case Else : DefinedByCombo.SelectedItem = RM.GetString("% As-Fed")
        End Select

    End Sub

    ''' <summary>
    ''' SelectedItem here is a resource key such as "Energy", not a code. It is passed through
    ''' RM.GetString, so it must be one of the keys added below.
    ''' </summary>
    Public Sub PopulateFeedTypesSelectorCombo(ByRef Combo As ComboBox, Optional SelectedItem As String = "ALL")

        'subroutine - 20240214-9.4.5
        'Populate a combo box with items used to select feeds to show
        'based on their feed type.

        'Be sure to update all Populate sub routines in this file
        'if you add or change the values below.

        With Combo.Items
            .Clear()
            ' Positions are part of the contract: ALL is index 0, NONE is 1, and feed types start
            ' at 2 (Additive = 2, Composite = 19). The index overload of
            ' PopulateFeedTypesSelectorCLB relies on this order.
            .Add(RM.GetString("ALL"))
            .Add(RM.GetString("NONE"))
            .Add(RM.GetString("Additive"))
            .Add(RM.GetString("Amino Acid"))
            .Add(RM.GetString("Animal Protein"))
            .Add(RM.GetString("Commercial Fat"))
            .Add(RM.GetString("Commercial Min/Vit"))
            .Add(RM.GetString("Commercial Protein"))
            .Add(RM.GetString("Energy"))
            .Add(RM.GetString("Fat"))
            .Add(RM.GetString("Grain Type Forage"))
            .Add(RM.GetString("Hay Crop Forage"))
            .Add(RM.GetString("Min/Vit"))
            .Add(RM.GetString("Plant Protein"))
            .Add(RM.GetString("Calf Liquid Feed"))
            .Add(RM.GetString("Tropical Energy"))
            .Add(RM.GetString("Tropical Grain Forage"))
            .Add(RM.GetString("Tropical Hay Crop Forage"))
            .Add(RM.GetString("Tropical Protein"))
            .Add(RM.GetString("Composite"))
        End With

        Combo.SelectedItem = RM.GetString(SelectedItem)

    End Sub

    ''' <summary>
    ''' CheckedItems are indexes into the list built below (0 = ALL, 1 = NONE, 2 = Additive). An
    ''' index outside 0 to 19 makes SetItemChecked throw ArgumentOutOfRangeException. Nothing leaves
    ''' every item unchecked.
    ''' </summary>
    Public Sub PopulateFeedTypesSelectorCLB(ByRef CLB As CheckedListBox, Optional CheckedItems As List(Of Integer) = Nothing)

        'subroutine - 20240214-9.4.5
        'Populate a CheckedListBox control with items used
        'to select specific feed types.

        'Be sure to update all Populate sub routines in this file
        'if you add or change the values below.

        With CLB.Items
            .Clear()
            .Add(RM.GetString("ALL"))
            .Add(RM.GetString("NONE"))
            .Add(RM.GetString("Additive"))
            .Add(RM.GetString("Amino Acid"))
            .Add(RM.GetString("Animal Protein"))
            .Add(RM.GetString("Commercial Fat"))
            .Add(RM.GetString("Commercial Min/Vit"))
            .Add(RM.GetString("Commercial Protein"))
            .Add(RM.GetString("Energy"))
            .Add(RM.GetString("Fat"))
            .Add(RM.GetString("Grain Type Forage"))
            .Add(RM.GetString("Hay Crop Forage"))
            .Add(RM.GetString("Min/Vit"))
            .Add(RM.GetString("Plant Protein"))
            .Add(RM.GetString("Calf Liquid Feed"))
            .Add(RM.GetString("Tropical Energy"))
            .Add(RM.GetString("Tropical Grain Forage"))
            .Add(RM.GetString("Tropical Hay Crop Forage"))
            .Add(RM.GetString("Tropical Protein"))
            .Add(RM.GetString("Composite"))
        End With

        ' Checking runs after the list is rebuilt so the indexes refer to the fresh items. A
        ' repeated index just checks the same item again.
        If Not IsNothing(CheckedItems) Then
            For Each ck As Integer In CheckedItems
                CLB.SetItemChecked(ck, True)
            Next
        End If

    End Sub

    ''' <summary>
    ''' This overload matches CheckedItems by display text, so callers must pass the localized
    ''' RM.GetString text, not the resource key. Text that matches no item is skipped without an
    ''' error.
    ''' </summary>
    Public Sub PopulateFeedTypesSelectorCLB(ByRef CLB As CheckedListBox, Optional CheckedItems As String() = Nothing)

        'subroutine - 20240214-9.4.5
        'Populate a CheckedListBox control with items used
        'to select specific feed types.

        'Be sure to update all Populate sub routines in this file
        'if you add or change the values below.

        Dim IndexOf As Integer = 0

        With CLB.Items
            .Clear()
            .Add(RM.GetString("ALL"))
            .Add(RM.GetString("NONE"))
            .Add(RM.GetString("Additive"))
            .Add(RM.GetString("Amino Acid"))
            .Add(RM.GetString("Animal Protein"))
            .Add(RM.GetString("Commercial Fat"))
            .Add(RM.GetString("Commercial Min/Vit"))
            .Add(RM.GetString("Commercial Protein"))
            .Add(RM.GetString("Energy"))
            .Add(RM.GetString("Fat"))
            .Add(RM.GetString("Grain Type Forage"))
            .Add(RM.GetString("Hay Crop Forage"))
            .Add(RM.GetString("Min/Vit"))
            .Add(RM.GetString("Plant Protein"))
            .Add(RM.GetString("Calf Liquid Feed"))
            .Add(RM.GetString("Tropical Energy"))
            .Add(RM.GetString("Tropical Grain Forage"))
            .Add(RM.GetString("Tropical Hay Crop Forage"))
            .Add(RM.GetString("Tropical Protein"))
            .Add(RM.GetString("Composite"))
        End With

        If Not IsNothing(CheckedItems) Then
            For Each ck As String In CheckedItems
                ' IndexOf returns -1 when the text is not in the list, which the next line guards
                ' against.
                IndexOf = CLB.Items.IndexOf(ck)
                If IndexOf >= 0 Then CLB.SetItemChecked(IndexOf, True)
            Next
        End If

    End Sub

    ''' <summary>
    ''' The nutrient list has 11 items, indexes 0 to 10: 0 = ALL, 1 = NONE, 3 = CP, 10 = P. An index
    ''' outside that range makes SetItemChecked throw.
    ''' </summary>
    Public Sub PopulateNutrientsSelectorCLB(ByRef CLB As CheckedListBox, Optional CheckedItems As List(Of Integer) = Nothing)

        'subroutine - 20240213-9.4.5
        'Populate a CheckedListBox control with items used
        'to select specific Nutrients.

        'Be sure to update all Populate sub routines in this file
        'if you add or change the values below.

        With CLB.Items
            .Clear()
            .Add(RM.GetString("ALL"))
            .Add(RM.GetString("NONE"))
            .Add(RM.GetString("Inputted_TDN"))
            .Add(RM.GetString("CP"))
            .Add(RM.GetString("NDF"))
            .Add(RM.GetString("NFC"))
            .Add(RM.GetString("EE"))
            .Add(RM.GetString("Inputted_NEg"))
            .Add(RM.GetString("Inputted_NEm"))
            .Add(RM.GetString("Ca"))
            .Add(RM.GetString("P"))
        End With

        If Not IsNothing(CheckedItems) Then
            For Each ck As Integer In CheckedItems
                CLB.SetItemChecked(ck, True)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Unmatched text in CheckedItems is ignored, the same as in the feed-type text overload.
    ''' </summary>
    Public Sub PopulateNutrientsSelectorCLB(ByRef CLB As CheckedListBox, Optional CheckedItems As String() = Nothing)

        'subroutine - 20240213-9.4.5
        'Overload of PopulateNutrientsSelectorCLB
        '(see definition above) that populates the CLB with CheckedItems
        'based on their text values rather than Indexes.

        Dim IndexOf As Integer = 0

        With CLB.Items
            .Clear()
            .Add(RM.GetString("ALL"))
            .Add(RM.GetString("NONE"))
            .Add(RM.GetString("Inputted_TDN"))
            .Add(RM.GetString("CP"))
            .Add(RM.GetString("NDF"))
            .Add(RM.GetString("NFC"))
            .Add(RM.GetString("EE"))
            .Add(RM.GetString("Inputted_NEg"))
            .Add(RM.GetString("Inputted_NEm"))
            .Add(RM.GetString("Ca"))
            .Add(RM.GetString("P"))
        End With

        If Not IsNothing(CheckedItems) Then
            For Each ck As String In CheckedItems
                IndexOf = CLB.Items.IndexOf(ck)
                If IndexOf >= 0 Then CLB.SetItemChecked(IndexOf, True)
            Next
        End If


    End Sub

End Module
