''' <summary>
''' Holds one feed's identity, pricing, availability flags and nutrient composition, and derives
''' energy values from that composition on demand. The composition fields are percentages: of dry
''' matter, of CP, of NDF or of total fatty acid, according to the labels Edit_Feed_Value accepts.
''' NFC, tdNFC, tdCP, tdFA and tdNDF feed L1_per_TDN_1X, then L1_DE_1X_Conc and L1_MEng_1X_Conc,
''' which feed the NEm and NEg polynomials. Every getter in that chain recomputes from the current
''' fields, so no call order is needed beyond setting inputs first. Instances come from a Hashtable
''' row, from name and source strings, or by copying another feed; ReplaceValues refreshes one from
''' another, and Edit_Feed_Value routes text labels to the setters.
''' </summary>
Public Class clsFeed

	''' <summary>
	''' Limits for the property setters, which treat out-of-range input differently. Conc, ADIP,
	''' NDIP, NDF, Lignin, Ash, TFA_EE, the fatty-acid fields and the Prot fields throw
	''' ApplicationException. Inputted_TDN, TDN, the NEm/NEg pairs, EE, Ca and P store their MIN
	''' instead. DM stores DM_MAX, and PAF has its own rule. CP, CoProduct and the string, date and
	''' flag properties take any value.
	''' </summary>
	Private Const BadValueIndicator As Integer = 999999999
	Private Const BasePrice_MIN As Integer = 0
	Private Const BasePrice_MAX As Integer = 1000000000
	Private Const DM_MIN As Double = 0.0000001
	Private Const DM_MAX As Integer = 100
	Private Const TDN_MIN As Integer = 0
	Private Const TDN_MAX As Integer = 10
	Private Const Inputted_TDN_MIN As Integer = 0
	Private Const Inputted_TDN_MAX As Integer = 250
	Private Const NEm_MIN As Integer = -3
	Private Const NEm_MAX As Integer = 10
	Private Const Inputted_NEm_MIN As Integer = -3
	Private Const Inputted_NEm_MAX As Integer = 10
	Private Const NEg_MIN As Integer = -3
	Private Const NEg_MAX As Integer = 10
	Private Const Inputted_NEg_MIN As Integer = -3
	Private Const Inputted_NEg_MAX As Integer = 10
	Private Const CP_MIN As Integer = 0
	Private Const CP_MAX As Integer = 300
	Private Const Conc_MIN As Integer = 0
	Private Const Conc_MAX As Integer = 100
	Private Const ADIP_MIN As Integer = 0
	Private Const ADIP_MAX As Integer = 100
	Private Const NDIP_MIN As Integer = 0
	Private Const NDIP_MAX As Integer = 100
	Private Const NFC_MIN As Integer = 0
	Private Const NFC_MAX As Integer = 100
	Private Const NDF_MIN As Integer = 0
	Private Const NDF_MAX As Integer = 100
	Private Const Lignin_MIN As Integer = 0
	Private Const Lignin_MAX As Integer = 100
	Private Const Ash_MIN As Integer = 0
	Private Const Ash_MAX As Integer = 100
	Private Const EE_MIN As Integer = 0
	Private Const EE_MAX As Integer = 100
	Private Const TFA_EE_MIN As Integer = 0
	Private Const TFA_EE_MAX As Integer = 100
	Private Const TFA_DM_MIN As Integer = 0
	Private Const TFA_DM_MAX As Integer = 100
	Private Const C12_0_MIN As Integer = 0
	Private Const C12_0_MAX As Integer = 100
	Private Const C14_0_MIN As Integer = 0
	Private Const C14_0_MAX As Integer = 100
	Private Const C16_0_MIN As Integer = 0
	Private Const C16_0_MAX As Integer = 100
	Private Const C16_1_MIN As Integer = 0
	Private Const C16_1_MAX As Integer = 100
	Private Const C18_0_MIN As Integer = 0
	Private Const C18_0_MAX As Integer = 100
	Private Const C18_1_Trans_MIN As Integer = 0
	Private Const C18_1_Trans_MAX As Integer = 100
	Private Const C18_1_Cis_MIN As Integer = 0
	Private Const C18_1_Cis_MAX As Integer = 100
	Private Const C18_2_MIN As Integer = 0
	Private Const C18_2_MAX As Integer = 100
	Private Const C18_3_MIN As Integer = 0
	Private Const C18_3_MAX As Integer = 100
	Private Const OtherLipid_MIN As Integer = 0
	Private Const OtherLipid_MAX As Integer = 100
	Private Const Ca_MIN As Integer = 0
	Private Const Ca_MAX As Integer = 100
	Private Const P_MIN As Integer = 0
	Private Const P_MAX As Integer = 100
	Private Const Prot_A_ID_MIN As Integer = 0
	Private Const Prot_A_ID_MAX As Integer = 100
	Private Const Prot_B1_ID_MIN As Integer = 0
	Private Const Prot_B1_ID_MAX As Integer = 100
	Private Const Prot_B2_ID_MIN As Integer = 0
	Private Const Prot_B2_ID_MAX As Integer = 100
	Private Const CP_Digest_1_MIN As Integer = 0
	Private Const CP_Digest_1_MAX As Integer = 100
	Private Const CP_Digest_2_MIN As Integer = 0
	Private Const CP_Digest_2_MAX As Integer = 100
	''' <summary>
	''' Values below PAF_MIN are replaced by PAF_DEFAULT rather than by PAF_MIN; see the PAF setter.
	''' </summary>
	Private Const PAF_MIN As Double = 0.94
	Private Const PAF_MAX As Double = 1.04
	Private Const PAF_DEFAULT As Double = 1.0
	Private Const CoProduct_MIN As Integer = 0
	Private Const CoProduct_MAX As Integer = 100
	Private Const FA_Digest_MIN As Integer = 0
	Private Const FA_Digest_MAX As Integer = 100
	Private Const tdNFC_MIN As Integer = -200
	Private Const tdNFC_MAX As Integer = 100
	Private Const tdCP_MIN As Integer = 0
	Private Const tdCP_MAX As Integer = 300
	Private Const tdFA_MIN As Integer = 0
	Private Const tdFA_MAX As Integer = 200
	Private Const tdNDF_MIN As Integer = 0
	Private Const tdNDF_MAX As Integer = 100

	Private Const L1_per_TDN_1X_MIN As Integer = 0
	Private Const L1_per_TDN_1X_MAX As Integer = 300
	Private Const L1_DE_1X_Conc_MIN As Integer = 0
	Private Const L1_DE_1X_Conc_MAX As Integer = 13
	Private Const L1_MEng_1X_Conc_MIN As Integer = -10
	Private Const L1_MEng_1X_Conc_MAX As Integer = 10
	Private Const L1_NEm_1X_Conc_MIN As Integer = -10
	Private Const L1_NEm_1X_Conc_MAX As Integer = 10
	Private Const L1_NEg_1X_Conc_MIN As Integer = -10
	Private Const L1_NEg_1X_Conc_MAX As Integer = 10

	''' <summary>
	''' Per-acid multipliers, read only by the FA_Digest getter, each applied to its matching
	''' fatty-acid field.
	''' </summary>
	Private Const Rumen_FFA_Digest_C12 As Double = 0.953949551378754
	Private Const Rumen_FFA_Digest_C14 As Double = 0.750566732280671
	Private Const Rumen_FFA_Digest_C16_0 As Double = 0.72482098995754
	Private Const Rumen_FFA_Digest_C16_1 As Double = 0.72
	Private Const Rumen_FFA_Digest_C18_0 As Double = 0.728016445800379
	Private Const Rumen_FFA_Digest_C18_1_Cis As Double = 0.8
	Private Const Rumen_FFA_Digest_C18_1_Trans As Double = 0.8
	Private Const Rumen_FFA_Digest_C18_2 As Double = 0.83
	Private Const Rumen_FFA_Digest_C18_3 As Double = 0.775467884174745
	Private Const Rumen_FFA_Digest_C_Other As Double = 0.587102720000727


	''' <summary>
	''' Numeric key that the copy constructor carries over; neither the Hashtable constructor nor
	''' ReplaceValues sets it.
	''' </summary>
	Private _FeedID As Long
	Public Property FeedID As Long
		Get
			Return _FeedID
		End Get
		Set(value As Long)
			_FeedID = value
		End Set
	End Property


	Private _Name As String
	Public Property Name As String
		Get
			Return _Name
		End Get
		Set(ByVal value As String)
			' A blank or whitespace-only value, including Nothing, shows a message box and keeps
			' the previous name without throwing. Callers such as Edit_Feed_Value therefore still
			' report success.
			If Trim(value) = "" Then
				MsgBox("Feed Name cannot be blank." & vbCrLf & vbCrLf & "Please try again.", MsgBoxStyle.OkOnly, "Feed Name Cannot be Blank")
			Else
				_Name = value
			End If
		End Set
	End Property

	Private _Source As String
	Public Property Source As String
		Get
			Return _Source
		End Get
		Set(value As String)
			_Source = value
		End Set
	End Property

	Private _SourceID As String
	Public Property SourceID As String
		Get
			Return _SourceID
		End Get
		Set(value As String)
			_SourceID = value
		End Set
	End Property

	Private _Mill_ID As String
	Public Property Mill_ID As String
		Get
			Return _Mill_ID
		End Get
		Set(value As String)
			_Mill_ID = value
		End Set
	End Property

	Private _FeedType As String
	Public Property FeedType As String
		Get
			Return _FeedType
		End Get
		Set(value As String)
			_FeedType = value
		End Set
	End Property

	Private _CompositeID As String
	Public Property CompositeID As String
		Get
			Return _CompositeID
		End Get
		Set(value As String)
			_CompositeID = value
		End Set
	End Property

	Private _VaryDM As Boolean
	Public Property VaryDM As Boolean
		Get
			Return _VaryDM
		End Get
		Set(value As Boolean)
			_VaryDM = value
		End Set
	End Property

	Private _Password As String
	Public Property Password As String
		Get
			Return _Password
		End Get
		Set(value As String)
			_Password = value
		End Set
	End Property

	Private _LastUpdateDate As Date
	Public Property LastUpdateDate As Date
		Get
			Return _LastUpdateDate
		End Get
		Set(value As Date)
			_LastUpdateDate = value
		End Set
	End Property

	Private _Price_LastUpdateDate As Date
	Public Property Price_LastUpdateDate As Date
		Get
			Return _Price_LastUpdateDate
		End Get
		Set(value As Date)
			_Price_LastUpdateDate = value
		End Set
	End Property

	Private _LastEditedBy As String
	Public Property LastEditedBy As String
		Get
			Return _LastEditedBy
		End Get
		Set(value As String)
			_LastEditedBy = value
		End Set
	End Property

	Private _WorkingPrice As Single
	Public Property WorkingPrice As Single
		Get
			Return _WorkingPrice
		End Get
		Set(value As Single)
			_WorkingPrice = value
		End Set
	End Property

	Private _Purchased As Boolean
	Public Property Purchased As Boolean
		Get
			Return _Purchased
		End Get
		Set(value As Boolean)
			_Purchased = value
		End Set
	End Property

	Private _OnFarm As Boolean
	Public Property OnFarm As Boolean
		Get
			Return _OnFarm
		End Get
		Set(value As Boolean)
			_OnFarm = value
		End Set
	End Property

	Private _Available As Boolean
	Public Property Available As Boolean
		Get
			Return _Available
		End Get
		Set(value As Boolean)
			_Available = value
		End Set
	End Property

	Private _Density As Single
	Public Property Density As Single
		Get
			Return _Density
		End Get
		Set(value As Single)
			_Density = value
		End Set
	End Property

	Private _FeedDataSource As String
	Public Property FeedDataSource As String
		Get
			Return _FeedDataSource
		End Get
		Set(value As String)
			_FeedDataSource = value
		End Set
	End Property

	Private _Notes As String
	Public Property Notes As String
		Get
			Return _Notes
		End Get
		Set(value As String)
			_Notes = value
		End Set
	End Property

	Private _DM As Single
	Public Property DM As Single
		Get
			Return _DM
		End Get
		Set(ByVal value As Single)
			' Accepts 1e-7 to 100; anything else, including 0 or a negative value, is stored as
			' 100 rather than rejected. A DM set through here is therefore always positive when
			' WorkingPrice_DM divides by it.
			If value >= DM_MIN And value <= DM_MAX Then
				_DM = value
			Else
				_DM = DM_MAX
			End If
		End Set
	End Property

	Private _Inputted_TDN As Single
	Public Property Inputted_TDN As Single
		Get
			Return _Inputted_TDN
		End Get
		Set(ByVal value As Single)
			' Out-of-range input becomes 0.
			If value >= Inputted_TDN_MIN And value <= Inputted_TDN_MAX Then
				_Inputted_TDN = value
			Else
				_Inputted_TDN = Inputted_TDN_MIN
			End If
		End Set
	End Property

	Private _TDN As Single
	Public Property TDN As Single
		Get
			Return _TDN
		End Get
		Set(ByVal value As Single)
			If value >= TDN_MIN And value <= TDN_MAX Then
				_TDN = value
			Else
				_TDN = TDN_MIN
			End If
		End Set
	End Property

	Private _Inputted_NEm As Single
	Public Property Inputted_NEm As Single
		Get
			Return _Inputted_NEm
		End Get
		Set(ByVal value As Single)
			' Zero acts as the switch in the NEm getter: 0 means use the computed value, anything
			' else means use the stored _NEm. Out-of-range input becomes -3, which is nonzero and
			' therefore selects the stored value.
			If value >= Inputted_NEm_MIN And value <= Inputted_NEm_MAX Then
				_Inputted_NEm = value
			Else
				_Inputted_NEm = Inputted_NEm_MIN
			End If
		End Set
	End Property

	Private _NEm As Single
	Public Property NEm() As Single
		Get
			' When no NEm was entered, the value comes fresh from the L1 energy chain. Once
			' Inputted_NEm is nonzero, the stored _NEm is returned instead.
			If _Inputted_NEm = 0 Then
				Return L1_NEm_1X_Conc
			Else
				Return _NEm
			End If
		End Get
		Set(ByVal value As Single)
			' Storing a value here has no visible effect until Inputted_NEm is also nonzero.
			If value >= NEm_MIN And value <= NEm_MAX Then
				_NEm = value
			Else
				_NEm = NEm_MIN
			End If
		End Set
	End Property

	Private _Inputted_NEg As Single
	Public Property Inputted_NEg As Single
		Get
			Return _Inputted_NEg
		End Get
		Set(ByVal value As Single)
			' Works like Inputted_NEm, but switches the NEg getter.
			If value >= Inputted_NEg_MIN And value <= Inputted_NEg_MAX Then
				_Inputted_NEg = value
			Else
				_Inputted_NEg = Inputted_NEg_MIN
			End If
		End Set
	End Property

	Private _NEg As Single
	Public Property NEg() As Single
		Get
			' Zero in Inputted_NEg selects the computed L1_NEg_1X_Conc; any other value selects
			' the stored _NEg.
			If _Inputted_NEg = 0 Then
				Return L1_NEg_1X_Conc
			Else
				Return _NEg
			End If
		End Get
		Set(ByVal value As Single)
			If value >= NEg_MIN And value <= NEg_MAX Then
				_NEg = value
			Else
				_NEg = NEg_MIN
			End If
		End Set
	End Property

	Private _Conc As Single
	Public Property Conc As Single
		Get
			Return _Conc
		End Get
		Set(ByVal value As Single)
			' Conc also chooses the tdCP formula: any value above 0 selects the linear ADIP
			' discount.
			If value >= Conc_MIN And value <= Conc_MAX Then
				_Conc = value
			Else
				Throw New ApplicationException("Invalid Conc Value")
			End If
		End Set
	End Property

	Private _CP As Single
	Public Property CP As Single
		Get
			Return _CP
		End Get
		Set(ByVal value As Single)
			' There is no range check here. CP is the base for ADIP_DM and NDIP_DM and the divisor
			' in their setters and in tdCP. A CP above 65 lets CP_Digest_2 reuse CP_Digest_1.
			_CP = value
		End Set
	End Property

	Private _ADIP As Single
	Public Property ADIP As Single
		Get
			Return _ADIP
		End Get
		Set(ByVal value As Single)
			' ADIP is stored as % of CP; ADIP_DM converts it to % of DM.
			If value >= ADIP_MIN And value <= ADIP_MAX Then
				_ADIP = value
			Else
				Throw New ApplicationException("Invalid ADIP Value")
			End If
		End Set
	End Property

	Private _NDIP As Single
	Public Property NDIP As Single
		Get
			Return _NDIP
		End Get
		Set(ByVal value As Single)
			If value >= NDIP_MIN And value <= NDIP_MAX Then
				_NDIP = value
			Else
				Throw New ApplicationException("Invalid NDIP Value")
			End If
		End Set
	End Property

	Private _NFC As Single
	Private _NDF As Single
	Public Property NDF As Single
		Get
			Return _NDF
		End Get
		Set(ByVal value As Single)
			' NDF is also the denominator in the Lignin_DM setter and in tdNDF.
			If value >= NDF_MIN And value <= NDF_MAX Then
				_NDF = value
			Else
				Throw New ApplicationException("Invalid NDF Value")
			End If
		End Set
	End Property

	Private _Lignin As Single
	Public Property Lignin As Single
		Get
			Return _Lignin
		End Get
		Set(ByVal value As Single)
			If value >= Lignin_MIN And value <= Lignin_MAX Then
				_Lignin = value
			Else
				Throw New ApplicationException("Invalid Lignin Value")
			End If
		End Set
	End Property

	Private _Ash As Single
	Public Property Ash As Single
		Get
			Return _Ash
		End Get
		Set(ByVal value As Single)
			If value >= Ash_MIN And value <= Ash_MAX Then
				_Ash = value
			Else
				Throw New ApplicationException("Invalid Ash Value")
			End If
		End Set
	End Property

	Public Property NDIP_DM As Single
		Get
			' Converts % of CP to % of DM using the current CP: NDIP 10 with CP 20 reads as 2.
			NDIP_DM = _NDIP * (_CP / 100)
		End Get
		Set(ByVal value As Single)
			' The range check applies to the %DM input, not to the resulting %CP, so 10 %DM with
			' CP 5 stores an NDIP of 200. CP must already be set, and nonzero, because it is the
			' divisor.
			If value >= NDIP_MIN And value <= NDIP_MAX Then
				_NDIP = value / (_CP / 100)
			Else
				Throw New ApplicationException("Invalid NDIP Value")
			End If
		End Set
	End Property

	Public Property ADIP_DM As Single
		Get
			' Same conversion as NDIP_DM. Because tdCP reads this, a later change to CP changes
			' ADIP_DM even when ADIP is untouched.
			ADIP_DM = _ADIP * (_CP / 100)
		End Get
		Set(ByVal value As Single)
			If value >= ADIP_MIN And value <= ADIP_MAX Then
				_ADIP = value / (_CP / 100)
			Else
				Throw New ApplicationException("Invalid ADIP Value")
			End If
		End Set
	End Property

	Public Property Lignin_DM As Single
		Get
			' Lignin is held as % of NDF, so NDF 40 with Lignin 5 reads 2 here. The setter divides
			' by NDF/100, so NDF must be set before this is assigned.
			Lignin_DM = _Lignin * (_NDF / 100)
		End Get
		Set(ByVal value As Single)
			If value >= Lignin_MIN And value <= Lignin_MAX Then
				_Lignin = value / (_NDF / 100)
			Else
				Throw New ApplicationException("Invalid Lignin Value")
			End If
		End Set
	End Property

	Private _EE As Single
	Public Property EE As Single
		Get
			Return _EE
		End Get
		Set(ByVal value As Single)
			' Out-of-range input becomes 0. An EE above 45 switches tdFA to the FA_Digest formula.
			If value >= EE_MIN And value <= EE_MAX Then
				_EE = value
			Else
				_EE = EE_MIN
			End If
		End Set
	End Property

	Private _TFA_EE As Single
	Public Property TFA_EE As Single
		Get
			Return _TFA_EE
		End Get
		Set(ByVal value As Single)
			' Percent of EE that is fatty acid; TFA_DM is derived from it.
			If value >= TFA_EE_MIN And value <= TFA_EE_MAX Then
				_TFA_EE = value
			Else
				Throw New ApplicationException("Invalid TFA_EE Value")
			End If
		End Set
	End Property

	Private _TFA_DM As Single

	Private _C12_0 As Single
	Public Property C12_0 As Single
		Get
			Return _C12_0
		End Get
		Set(ByVal value As Single)
			' C12_0 through OtherLipid are % of total fatty acid and are combined only in
			' FA_Digest. Each setter checks its own value alone, not that the set sums to 100.
			If value >= C12_0_MIN And value <= C12_0_MAX Then
				_C12_0 = value
			Else
				Throw New ApplicationException("Invalid C12_0 Value")
			End If
		End Set
	End Property

	Private _C14_0 As Single
	Public Property C14_0 As Single
		Get
			Return _C14_0
		End Get
		Set(ByVal value As Single)
			If value >= C14_0_MIN And value <= C14_0_MAX Then
				_C14_0 = value
			Else
				Throw New ApplicationException("Invalid C14_0 Value")
			End If
		End Set
	End Property

	Private _C16_0 As Single
	Public Property C16_0 As Single
		Get
			Return _C16_0
		End Get
		Set(ByVal value As Single)
			If value >= C16_0_MIN And value <= C16_0_MAX Then
				_C16_0 = value
			Else
				Throw New ApplicationException("Invalid C16_0 Value")
			End If
		End Set
	End Property

	Private _C16_1 As Single
	Public Property C16_1 As Single
		Get
			Return _C16_1
		End Get
		Set(ByVal value As Single)
			If value >= C16_1_MIN And value <= C16_1_MAX Then
				_C16_1 = value
			Else
				Throw New ApplicationException("Invalid C16_1 Value")
			End If
		End Set
	End Property

	Private _C18_0 As Single
	Public Property C18_0 As Single
		Get
			Return _C18_0
		End Get
		Set(ByVal value As Single)
			If value >= C18_0_MIN And value <= C18_0_MAX Then
				_C18_0 = value
			Else
				Throw New ApplicationException("Invalid C18_0 Value")
			End If
		End Set
	End Property

	Private _C18_1_Trans As Single
	Public Property C18_1_Trans As Single
		Get
			Return _C18_1_Trans
		End Get
		Set(ByVal value As Single)
			If value >= C18_1_Trans_MIN And value <= C18_1_Trans_MAX Then
				_C18_1_Trans = value
			Else
				Throw New ApplicationException("Invalid C18_1_Trans Value")
			End If
		End Set
	End Property

	Private _C18_1_Cis As Single
	Public Property C18_1_Cis As Single
		Get
			Return _C18_1_Cis
		End Get
		Set(ByVal value As Single)
			If value >= C18_1_Cis_MIN And value <= C18_1_Cis_MAX Then
				_C18_1_Cis = value
			Else
				Throw New ApplicationException("Invalid C18_1_Cis Value")
			End If
		End Set
	End Property

	Private _C18_2 As Single
	Public Property C18_2 As Single
		Get
			Return _C18_2
		End Get
		Set(ByVal value As Single)
			If value >= C18_2_MIN And value <= C18_2_MAX Then
				_C18_2 = value
			Else
				Throw New ApplicationException("Invalid C18_2 Value")
			End If
		End Set
	End Property

	Private _C18_3 As Single
	Public Property C18_3 As Single
		Get
			Return _C18_3
		End Get
		Set(ByVal value As Single)
			If value >= C18_3_MIN And value <= C18_3_MAX Then
				_C18_3 = value
			Else
				Throw New ApplicationException("Invalid C18_3 Value")
			End If
		End Set
	End Property

	Private _OtherLipid As Single
	Public Property OtherLipid As Single
		Get
			Return _OtherLipid
		End Get
		Set(ByVal value As Single)
			If value >= OtherLipid_MIN And value <= OtherLipid_MAX Then
				_OtherLipid = value
			Else
				Throw New ApplicationException("Invalid OtherLipid Value")
			End If
		End Set
	End Property

	Private _Ca As Single
	Public Property Ca As Single
		Get
			Return _Ca
		End Get
		Set(ByVal value As Single)
			' Out-of-range input becomes 0 instead of throwing, unlike the fatty-acid fields.
			If value >= Ca_MIN And value <= Ca_MAX Then
				_Ca = value
			Else
				_Ca = Ca_MIN
			End If
		End Set
	End Property

	Private _P As Single
	Public Property P As Single
		Get
			Return _P
		End Get
		Set(ByVal value As Single)
			If value >= P_MIN And value <= P_MAX Then
				_P = value
			Else
				_P = P_MIN
			End If
		End Set
	End Property

	Private _CoProduct As Single
	Public Property CoProduct As Single
		Get
			Return _CoProduct
		End Get
		Set(ByVal value As Single)
			_CoProduct = value
		End Set
	End Property

	Private _Prot_A_ID As Single
	Public Property Prot_A_ID As Single
		Get
			Return _Prot_A_ID
		End Get
		Set(ByVal value As Single)
			' CP_Digest_1 and CP_Digest_2 average the three Prot values, depending on FeedType.
			If value >= Prot_A_ID_MIN And value <= Prot_A_ID_MAX Then
				_Prot_A_ID = value
			Else
				Throw New ApplicationException("Invalid Prot_A_ID Value")
			End If
		End Set
	End Property

	Private _Prot_B1_ID As Single
	Public Property Prot_B1_ID As Single
		Get
			Return _Prot_B1_ID
		End Get
		Set(ByVal value As Single)
			If value >= Prot_B1_ID_MIN And value <= Prot_B1_ID_MAX Then
				_Prot_B1_ID = value
			Else
				Throw New ApplicationException("Invalid Prot_B1_ID Value")
			End If
		End Set
	End Property

	Private _Prot_B2_ID As Single
	Public Property Prot_B2_ID As Single
		Get
			Return _Prot_B2_ID
		End Get
		Set(ByVal value As Single)
			If value >= Prot_B2_ID_MIN And value <= Prot_B2_ID_MAX Then
				_Prot_B2_ID = value
			Else
				Throw New ApplicationException("Invalid Prot_B2_ID Value")
			End If
		End Set
	End Property

	'Returns the normal auto-generated feed ID
	Public ReadOnly Property ID As String
		Get
			' Built from the backing fields without Mill_ID, so feeds that differ only by mill
			' share this ID; Edit_FeedID matches against it. Empty parts still leave their dashes,
			' so a feed with only a name gives "Name--".
			Return _Name & "-" & _Source & "-" & _SourceID
		End Get
	End Property
	Public ReadOnly Property IDWithMill As String
		Get
			' Reads through the properties and appends Mill_ID only when it is non-empty. Nothing
			' compares equal to "" in VB, so an unset mill also gives the three-part form that
			' matches ID.
			If Mill_ID = "" Then
				Return Name & "-" & Source & "-" & SourceID
			Else
				Return Name & "-" & Source & "-" & SourceID & "-" & Mill_ID
			End If
		End Get
	End Property

	Public ReadOnly Property NFC() As Single
		Get
			' Whatever is not NDF, CP, EE or Ash, floored at 0: NDF 40, CP 18, EE 4 and Ash 8 give
			' 30. If those four sum past 100 the result is 0 rather than negative. It is
			' recomputed on every read, so it follows later edits to any of the four.
			Return Math.Max(100 - (NDF + CP + EE + Ash), 0)
		End Get
	End Property

	Private _WorkingPrice_DM As Single
	Public ReadOnly Property WorkingPrice_DM() As Single
		Get
			' Converts an as-fed price to a dry-matter price: price 50 at DM 25 gives 50 / 0.25 =
			' 200. BadValueIndicator is returned when _DM was never set, since the name-only
			' constructors leave it at 0. It is also returned when _DM was loaded directly, as the
			' Hashtable constructor does, with 0 or less.
			If _DM > 0 Then
				_WorkingPrice_DM = _WorkingPrice / (_DM / 100)
			Else
				_WorkingPrice_DM = BadValueIndicator
			End If
			Return _WorkingPrice_DM
		End Get
	End Property

	Public ReadOnly Property TFA_DM() As Single
		Get
			' EE 5 with TFA_EE 60 gives 5 * 60 / 100 = 3 (% of DM).
			Return Math.Max((EE * TFA_EE) / 100, 0.0)
		End Get
	End Property

	Private _CP_Digest_1 As Single
	Public Property CP_Digest_1() As Single
		Get
			' Recomputed and written back on every read, so a value assigned through Set is
			' replaced on the next read. For the two protein FeedType strings it averages the Prot
			' fields, so 90, 80 and 70 give 80; any other FeedType gives 0.
			If _FeedType = "Animal Protein" Or _FeedType = "Commercial Protein" Then
				_CP_Digest_1 = Math.Max((_Prot_A_ID + _Prot_B1_ID + _Prot_B2_ID) / 3, 0.0)
			Else
				_CP_Digest_1 = 0
			End If
			Return _CP_Digest_1
		End Get
		Set(value As Single)
			_CP_Digest_1 = value
		End Set
	End Property

	Private _CP_Digest_2 As Single
	Public Property CP_Digest_2() As Single
		Get
			' Three cases, tested in order. A protein feed with CP above 65 reuses CP_Digest_1, so
			' CP 70 with a Prot average of 80 gives 80. "Calf Liquid Feed" averages the Prot
			' fields regardless of CP. Everything else gives 0, including a protein feed with CP
			' of 65 or less, and that 0 sends tdCP to its ADIP-based formulas.
			If CP_Digest_1 > 0 And CP > 65 Then
				_CP_Digest_2 = CP_Digest_1
			ElseIf _FeedType = "Calf Liquid Feed" Then
				_CP_Digest_2 = Math.Max((_Prot_A_ID + _Prot_B1_ID + _Prot_B2_ID) / 3, 0.0)
			Else
				_CP_Digest_2 = 0
			End If
			Return _CP_Digest_2
		End Get
		Set(value As Single)
			_CP_Digest_2 = value
		End Set
	End Property

	Private _PAF As Single
	Public Property PAF() As Single
		Get
			Return _PAF
		End Get
		Set(ByVal value As Single)
			' Values below 0.94 become 1.0 rather than 0.94, and values above 1.04 are capped at
			' 1.04: 0.5 stores 1.0, 1.2 stores 1.04, and 0.97 is kept. The constructors load _PAF
			' directly, so a feed whose PAF was never supplied holds 0 and its tdNFC is 0.
			If value < PAF_MIN Then
				_PAF = PAF_DEFAULT
			ElseIf value > PAF_MAX Then
				_PAF = PAF_MAX
			Else
				_PAF = value
			End If
		End Set
	End Property


	Private _FA_Digest As Single
	Public Property FA_Digest As Single
		Get

			' Weighted sum of the fatty-acid fields using the Rumen_FFA_Digest multipliers. C16_0
			' 50 with C18_1_Cis 50 gives about 36.24 + 40 = 76.24. Every multiplier is below 1, so
			' fields summing to 100 stay below 100. The sum is recomputed on each read,
			' overwriting any value set through Set.
			_FA_Digest = Rumen_FFA_Digest_C12 * _C12_0 + Rumen_FFA_Digest_C14 * _C14_0 + Rumen_FFA_Digest_C16_0 * _C16_0 + Rumen_FFA_Digest_C16_1 * _C16_1 + Rumen_FFA_Digest_C18_0 * _C18_0 + Rumen_FFA_Digest_C18_1_Trans * _C18_1_Trans + Rumen_FFA_Digest_C18_1_Cis * _C18_1_Cis + Rumen_FFA_Digest_C18_2 * _C18_2 + Rumen_FFA_Digest_C18_3 * _C18_3 + Rumen_FFA_Digest_C_Other * _OtherLipid

			Return _FA_Digest
		End Get
		Set(value As Single)
			_FA_Digest = value
		End Set
	End Property

	Private _tdNFC As Single
	Public Property tdNFC() As Single
		Get
			' NFC 30 with PAF 1.0 gives 0.98 * 30 * 1.0 = 29.4.
			_tdNFC = Math.Max(0.98 * NFC * PAF, 0.0)
			Return _tdNFC
		End Get
		Set(value As Single)
			_tdNFC = value
		End Set
	End Property

	Private _tdCP As Single
	Public Property tdCP() As Single
		Get
			' A CP of 0 or less returns 0 early, which also keeps the ADIP_DM / _CP ratios below
			' from dividing by zero.
			If _CP <= 0 Then
				_tdCP = 0
				Return _tdCP
			End If
			' A positive CP_Digest_2 overrides the ADIP discounts: CP_Digest_2 80 at CP 20 gives
			' 16.
			If CP_Digest_2 > 0 Then
				_tdCP = CP_Digest_2 * _CP / 100
			Else
				' Otherwise ADIP_DM discounts CP, linearly when Conc is above 0 and exponentially
				' when it is not. With CP 20 and ADIP 10 (%CP), ADIP_DM is 2 and the ratio is 0.1.
				' The linear form gives (1 - 0.04) * 20 = 19.2; the exponential form gives 20 *
				' e^-0.12 ≈ 17.74. With no ADIP, all of CP counts.
				If ADIP_DM > 0 Then
					If _Conc > 0 Then
						_tdCP = (1 - 0.4 * (ADIP_DM / _CP)) * _CP
					Else
						_tdCP = _CP * Math.Exp(-1.2 * (ADIP_DM / _CP))
					End If
				Else
					_tdCP = _CP
				End If
			End If
			Return _tdCP
		End Get
		Set(value As Single)
			_tdCP = value
		End Set
	End Property

	Private _tdFA As Single
	Public Property tdFA() As Single
		Get
			' Above EE 45, VB precedence groups this as 0.1*EE + (0.9*EE*FA_Digest/100*2.25), so
			' EE 50 with FA_Digest 80 gives 5 + 81 = 86. At 45 or below it is 2.25 * TFA_DM, so EE
			' 5 with TFA_EE 60 gives 6.75.
			If _EE > 45 Then
				_tdFA = Math.Max(0.1 * (_EE) + 0.9 * (_EE) * FA_Digest / (100) * 2.25, 0.0)
			Else
				_tdFA = Math.Max((2.25 * TFA_DM), 0.0)
			End If
			Return _tdFA
		End Get
		Set(value As Single)
			_tdFA = value
		End Set
	End Property

	Private _tdNDF As Single
	Public Property tdNDF() As Single
		Get
			' An NDF of 0 returns 0, which avoids dividing by it. NDF 40 with Lignin 5 (%NDF)
			' gives Lignin_DM 2 and a ratio of 0.05. The result is 0.75 * 38 * (1 - 0.05^0.667) ≈
			' 0.75 * 38 * 0.864 ≈ 24.6.
			If _NDF > 0 Then
				_tdNDF = Math.Max(0.75 * (_NDF - Lignin_DM) * (1 - (Lignin_DM / _NDF) ^ 0.667), 0.0)
			Else
				_tdNDF = 0.0
			End If
			Return _tdNDF
		End Get
		Set(value As Single)
			_tdNDF = value
		End Set
	End Property

	Private _L1_per_TDN_1X As Single
	Public Property L1_per_TDN_1X() As Single
		Get
			' Sum of tdNFC, tdCP, tdFA and tdNDF, less 7, floored at 0; the examples above give
			' 29.4 + 19.2 + 6.75 + 24.64 - 7 ≈ 73.0. Each read re-evaluates every fraction getter,
			' and the L1 getters below repeat this through nested calls.
			_L1_per_TDN_1X = Math.Max(tdNFC + tdCP + tdFA + tdNDF - 7, 0.0)
			Return _L1_per_TDN_1X
		End Get
		Set(value As Single)
			_L1_per_TDN_1X = value
		End Set
	End Property

	'=MAX(VCF *4.409,0)
	Private _L1_DE_1X_Conc As Single
	Public Property L1_DE_1X_Conc() As Single
		Get
			' A value of 73.0 from L1_per_TDN_1X gives 0.73 * 4.409 ≈ 3.22.
			_L1_DE_1X_Conc = Math.Max(L1_per_TDN_1X / 100 * 4.409, 0.0)
			Return _L1_DE_1X_Conc
		End Get
		Set(value As Single)
			_L1_DE_1X_Conc = value
		End Set
	End Property

	Private _L1_MEng_1X_Conc As Single
	Public Property L1_MEng_1X_Conc() As Single
		Get
			' The same product as L1_DE_1X_Conc, times 0.82, so 73.0 gives about 2.64. The NEm and
			' NEg polynomials both take this value as their variable.
			_L1_MEng_1X_Conc = Math.Max(L1_per_TDN_1X / 100 * 4.409 * 0.82, 0.0)
			Return _L1_MEng_1X_Conc
		End Get
		Set(value As Single)
			_L1_MEng_1X_Conc = value
		End Set
	End Property

	'=MAX(1.37*VE21-0.138*VE21^2+0.0105*VE21^3-1.12,0)
	Private _L1_NEm_1X_Conc As Single
	Public Property L1_NEm_1X_Conc() As Single
		Get
			' Cubic in L1_MEng_1X_Conc, floored at 0. A value of 2.64 gives 3.62 - 0.96 + 0.19 -
			' 1.12 ≈ 1.73. A value of 0 gives -1.12, which is floored to 0.
			_L1_NEm_1X_Conc = Math.Max(1.37 * L1_MEng_1X_Conc - 0.138 * L1_MEng_1X_Conc ^ 2 + 0.0105 * L1_MEng_1X_Conc ^ 3 - 1.12, 0.0)
			Return _L1_NEm_1X_Conc
		End Get
		Set(value As Single)
			_L1_NEm_1X_Conc = value
		End Set
	End Property

	'=MAX(1.42*VE21-0.174*VE21^2+0.0122*VE21^3-1.65,0)
	Private _L1_NEg_1X_Conc As Single
	Public Property L1_NEg_1X_Conc() As Single
		Get
			' Same shape as the NEm cubic with different coefficients: 2.64 gives 3.75 - 1.21 +
			' 0.22 - 1.65 ≈ 1.11.
			_L1_NEg_1X_Conc = Math.Max(1.42 * L1_MEng_1X_Conc - 0.174 * L1_MEng_1X_Conc ^ 2 + 0.0122 * L1_MEng_1X_Conc ^ 3 - 1.65, 0.0)
			Return _L1_NEg_1X_Conc
		End Get
		Set(value As Single)
			_L1_NEg_1X_Conc = value
		End Set
	End Property


	Public Sub New(ByVal FdVals As Hashtable)

		' Fills the backing fields straight from a row-like Hashtable, so no setter range check,
		' clamp or blank-name message runs. Only EditedBy, FeedDataSource and Notes are tested for
		' DBNull. The other string, flag and date keys must hold convertible values, or
		' construction throws.
		_Source = FdVals("Source")
		_SourceID = FdVals("SourceID")
		_Name = FdVals("FeedName")
		_Mill_ID = FdVals("Mill_ID")
		_FeedType = FdVals("FeedType")
		_CompositeID = FdVals("CompositeID")
		_VaryDM = FdVals("VaryDM")
		_LastUpdateDate = FdVals("LastUpdateDate")
		If IsDBNull(FdVals("EditedBy")) Then
			_LastEditedBy = ""
		Else
			_LastEditedBy = FdVals("EditedBy")
		End If
		' Numeric values go through GetFeedVal, which keeps the current field value (still the
		' type default 0 here) when conversion fails, as with DBNull.
		_WorkingPrice = GetFeedVal(FdVals, "WorkingPrice", _WorkingPrice)
		_Price_LastUpdateDate = FdVals("Price_LastUpdateDate")
		_Purchased = FdVals("Purchased")
		_OnFarm = FdVals("OnFarm")
		_Available = FdVals("Available")
		_Density = GetFeedVal(FdVals, "Density", _Density)
		If IsDBNull(FdVals("FeedDataSource")) Then
			_FeedDataSource = ""
		Else
			_FeedDataSource = FdVals("FeedDataSource")
		End If
		If IsDBNull(FdVals("Notes")) Then
			_Notes = ""
		Else
			_Notes = FdVals("Notes")
		End If
		_DM = GetFeedVal(FdVals, "DM", _DM)

		_Conc = GetFeedVal(FdVals, "Conc", _Conc)

		_CP = GetFeedVal(FdVals, "CP", _CP)

		_ADIP = GetFeedVal(FdVals, "ADIP", _ADIP)

		_NDIP = GetFeedVal(FdVals, "NDIP", _NDIP)

		_NFC = GetFeedVal(FdVals, "NFC", _NFC)

		_NDF = GetFeedVal(FdVals, "NDF", _NDF)

		_Lignin = GetFeedVal(FdVals, "Lignin", _Lignin)

		_Ash = GetFeedVal(FdVals, "Ash", _Ash)

		_EE = GetFeedVal(FdVals, "EE", _EE)

		_TFA_EE = GetFeedVal(FdVals, "TFA_EE", _TFA_EE)


		_TFA_DM = GetFeedVal(FdVals, "TFA_DM", _TFA_DM)


		_C12_0 = GetFeedVal(FdVals, "C12_0", _C12_0)


		_C14_0 = GetFeedVal(FdVals, "C14_0", _C14_0)


		_C16_0 = GetFeedVal(FdVals, "C16_0", _C16_0)


		_C16_1 = GetFeedVal(FdVals, "C16_1", _C16_1)


		_C18_0 = GetFeedVal(FdVals, "C18_0", _C18_0)


		_C18_1_Trans = GetFeedVal(FdVals, "C18_1_Trans", _C18_1_Trans)


		_C18_1_Cis = GetFeedVal(FdVals, "C18_1_Cis", _C18_1_Cis)


		_C18_2 = GetFeedVal(FdVals, "C18_2", _C18_2)


		_C18_3 = GetFeedVal(FdVals, "C18_3", _C18_3)


		_OtherLipid = GetFeedVal(FdVals, "OtherLipid", _OtherLipid)


		_Ca = GetFeedVal(FdVals, "Ca", _Ca)


		_P = GetFeedVal(FdVals, "P", _P)


		_CoProduct = GetFeedVal(FdVals, "CoProduct", _CoProduct)


		_Prot_A_ID = GetFeedVal(FdVals, "Prot_A_ID", _Prot_A_ID)


		_Prot_B1_ID = GetFeedVal(FdVals, "Prot_B1_ID", _Prot_B1_ID)


		_Prot_B2_ID = GetFeedVal(FdVals, "Prot_B2_ID", _Prot_B2_ID)

		' NEm and NEg are not loaded here, so a feed with a nonzero Inputted_NEm or Inputted_NEg
		' from this path returns a stored value of 0.
		_Inputted_NEm = GetFeedVal(FdVals, "Inputted_NEm", _Inputted_NEm)
		_Inputted_NEg = GetFeedVal(FdVals, "Inputted_NEg", _Inputted_NEg)
		_Inputted_TDN = GetFeedVal(FdVals, "Inputted_TDN", _Inputted_TDN)

		_PAF = GetFeedVal(FdVals, "PAF", _PAF)
		_CoProduct = GetFeedVal(FdVals, "CoProduct", _CoProduct)

	End Sub

	Public Sub New(Optional ByVal FeedName As String = "Empty Feed")
		' Goes through the Name setter with the default name "Empty Feed". All numeric fields stay
		' 0, including DM and PAF, so WorkingPrice_DM returns BadValueIndicator and tdNFC is 0
		' until they are set.
		Name = FeedName
	End Sub

	Public Sub New(ByVal FeedName As String, ByVal Source As String, ByVal SourceID As String)
		' Goes through the setters, so a blank FeedName shows the message box and leaves the name
		' unset.
		Name = FeedName
		Me.Source = Source
		Me.SourceID = SourceID
	End Sub
	Public Sub New(ByVal FeedName As String, ByVal Source As String, ByVal SourceID As String, ByVal Mill_ID As String)
		' Same as the three-argument form, plus Mill_ID.
		Name = FeedName
		Me.Source = Source
		Me.SourceID = SourceID
		Me.Mill_ID = Mill_ID
	End Sub
	'Creates a new feed of a given ID with the same values as the orginal

	Public Sub New(ByVal ExistingFeed As clsFeed, ByVal NewFeedName As String, ByVal newSource As String, ByVal newSourceID As String, ByVal NewMill_ID As String)
		' Copies data from ExistingFeed under a new name, source, source ID and mill, writing
		' straight into fields. Derived values are read through getters, so a computed NEm or NEg
		' becomes the copy's stored _NEm or _NEg. NFC and TFA_DM are copied as their computed
		' results. FeedID is copied, so both objects carry the same numeric key. CompositeID is
		' not carried over.
		With ExistingFeed
			_Name = NewFeedName
			_Source = newSource
			_SourceID = newSourceID
			_Mill_ID = NewMill_ID

			_FeedID = .FeedID
			_FeedType = .FeedType
			_VaryDM = .VaryDM
			_LastUpdateDate = .LastUpdateDate
			_LastEditedBy = .LastEditedBy
			_WorkingPrice = .WorkingPrice
			_Price_LastUpdateDate = .Price_LastUpdateDate
			_Purchased = .Purchased
			_OnFarm = .OnFarm
			_Available = .Available
			_Density = .Density
			_FeedDataSource = .FeedDataSource
			_Notes = .Notes
			_DM = .DM
			_NEm = .NEm
			_NEg = .NEg
			_Conc = .Conc
			_CP = .CP
			_ADIP = .ADIP
			_NDIP = .NDIP
			_NFC = .NFC
			_NDF = .NDF
			_Lignin = .Lignin
			_Ash = .Ash
			_EE = .EE
			_TFA_EE = .TFA_EE
			_TFA_DM = .TFA_DM
			_C12_0 = .C12_0
			_C14_0 = .C14_0
			_C16_0 = .C16_0
			_C16_1 = .C16_1
			_C18_0 = .C18_0
			_C18_1_Trans = .C18_1_Trans
			_C18_1_Cis = .C18_1_Cis
			_C18_2 = .C18_2
			_C18_3 = .C18_3
			_OtherLipid = .OtherLipid
			_Ca = .Ca
			_P = .P
			_Prot_A_ID = .Prot_A_ID
			_Prot_B1_ID = .Prot_B1_ID
			_Prot_B2_ID = .Prot_B2_ID
			_Inputted_NEm = .Inputted_NEm
			_Inputted_NEg = .Inputted_NEg
			_Inputted_TDN = .Inputted_TDN
			_PAF = .PAF
			_CoProduct = .CoProduct

		End With
	End Sub

	Public Sub New(ByVal ExistingFeed As clsFeed)
		' Full copy that keeps the same name, source, source ID and mill.
		Me.New(ExistingFeed, ExistingFeed.Name, ExistingFeed.Source, ExistingFeed.SourceID, ExistingFeed.Mill_ID)
	End Sub

	Public Sub ReplaceValues(ByVal MoreRecentFeed As clsFeed)
		'replaces all values from an existing feed of the same "Type" with the most recent update
		With MoreRecentFeed
			' Keeps this feed's name, source, source ID, mill, FeedID, Notes, CompositeID,
			' Price_LastUpdateDate and stored _NEm/_NEg. Values are written straight into fields,
			' bypassing the setter checks.
			_FeedType = .FeedType
			_VaryDM = .VaryDM
			_LastUpdateDate = .LastUpdateDate
			_LastEditedBy = .LastEditedBy
			_WorkingPrice = .WorkingPrice
			_Purchased = .Purchased
			_OnFarm = .OnFarm
			_Available = .Available
			_Density = .Density
			_FeedDataSource = .FeedDataSource
			_DM = .DM
			_Conc = .Conc
			_CP = .CP
			_ADIP = .ADIP
			_NDIP = .NDIP
			_NFC = .NFC
			_NDF = .NDF
			_Lignin = .Lignin
			_Ash = .Ash
			_EE = .EE
			_TFA_EE = .TFA_EE
			_TFA_DM = .TFA_DM
			_C12_0 = .C12_0
			_C14_0 = .C14_0
			_C16_0 = .C16_0
			_C16_1 = .C16_1
			_C18_0 = .C18_0
			_C18_1_Trans = .C18_1_Trans
			_C18_1_Cis = .C18_1_Cis
			_C18_2 = .C18_2
			_C18_3 = .C18_3
			_OtherLipid = .OtherLipid
			_Ca = .Ca
			_P = .P
			_Prot_A_ID = .Prot_A_ID
			_Prot_B1_ID = .Prot_B1_ID
			_Prot_B2_ID = .Prot_B2_ID
			_Inputted_NEm = .Inputted_NEm
			_Inputted_NEg = .Inputted_NEg
			_Inputted_TDN = .Inputted_TDN
			_PAF = .PAF
			_CoProduct = .CoProduct
		End With
	End Sub

	Public Sub Edit_FeedID(ByVal curFeedID As String, ByVal newName As String, ByVal newSource As String, ByVal newSourceID As String)
		' Renames only when curFeedID equals the three-part ID, which ignores Mill_ID; a mismatch
		' does nothing. The fields are assigned directly, so a blank newName is accepted here,
		' unlike through Name.
		If ID = curFeedID Then
			_Name = newName
			_Source = newSource
			_SourceID = newSourceID
		End If
	End Sub

	Public Function GetFeedVal(ByVal Hsh As Hashtable, ByVal Key As String, ByVal Orig As Single) As Single
		Try
			' The Hashtable indexer returns Nothing for a missing key, and Nothing converts to 0
			' rather than throwing. Orig therefore survives only when the stored value cannot
			' convert to Single, such as DBNull or a non-numeric string.
			GetFeedVal = Hsh(Key)
		Catch ex As Exception
			GetFeedVal = Orig
		End Try
	End Function

	''' <summary>
	''' Sets one property from a display or field label and returns "OK". Errors from a setter or
	''' from converting Value surface as ApplicationException carrying the original message.
	''' EditedBy and LUD are applied only after the assignment succeeds, and only when supplied.
	''' </summary>
	Public Function Edit_Feed_Value(
		ByVal Variable As String,
		ByVal Value As Object,
		Optional ByVal EditedBy As String = "",
		Optional ByVal LUD As Date = #1/1/1900#) As String

		' A label containing "Base Price" or "Working Price" is cut down to that bare text first.
		' "Working Price" then matches its Case; "Base Price" has no Case, so those labels change
		' nothing.
		If Variable.Contains("Base Price") Then
			Variable = "Base Price"
		ElseIf Variable.Contains("Working Price") Then
			Variable = "Working Price"
		End If

		Try

			' Labels are matched as whole strings. A label with no Case falls through without
			' error, so the caller still gets "OK".
			Select Case Variable

				Case "Feed Name", "FeedName", "Name"
					' A blank name triggers the Name setter's message box, not an exception, so
					' this still returns "OK".
					Name = Value

				Case "Source"
					Source = Value

				Case "SourceID", "Source ID"
					SourceID = Value

				Case "Mill_ID", "MillID", "Mill ID"
					Mill_ID = Value

				Case "Feed Type", "FeedType"
					FeedType = Value

				Case "Purchased?", "Purchased"
					Purchased = Value

				Case "OnFarm?", "OnFarm"
					OnFarm = Value

				Case "Vary DM?", "VaryDM?", "VaryDM"
					VaryDM = Value

				Case "LastUpdateDate", "Last Update Date", "Last Update", "LastUpdate"
					LastUpdateDate = Value

				Case "LastEditedBy", "Last Edited By", "Edited By", "EditedBy"
					LastEditedBy = Value

				Case "Available", "Available?"
					Available = Value

				Case "Density", "Density (kg/cu. m)", "Density (lbs/cu. ft)"
					Density = Value

				Case "Feed Data Source", "Data Source", "FeedDataSource", "DataSource"

					FeedDataSource = Value

				Case "Working Price ($/MT)", "Working Price ($/ton)", "WorkingPrice", "Working Price"
					WorkingPrice = Value

				Case "Price_LastUpdateDate"
					Price_LastUpdateDate = Value

				Case "DM (%)", "DM"
					' DM, PAF, Ca, P, EE and the NEm/NEg/TDN setters silently substitute
					' out-of-range values. Conc, ADIP, NDF, Lignin, Ash, TFA_EE, the fatty acids
					' and the Prot fields throw and end in the Catch.
					DM = Value

				Case "NEm"
					' The stored NEm is visible through the getter only when Inputted_NEm is
					' nonzero.
					NEm = Value

				Case "NEg"
					NEg = Value

				Case "Inputted_TDN"
					Inputted_TDN = Value

				Case "Inputted_NEm"
					Inputted_NEm = Value

				Case "Inputted_NEg"
					Inputted_NEg = Value

				Case "Conc (%DM)", "Conc"
					Conc = Value

				Case "CP (%DM)", "CP"
					CP = Value

				Case "ADIP (%CP)", "ADIP"
					ADIP = Value

				Case "NDIP (%CP)", "NDIP"
					NDIP = Value

				Case "NDF (%DM)", "NDF"
					NDF = Value

				Case "Lignin (%NDF)", "Lignin"
					Lignin = Value

				Case "Ash (%DM)", "Ash"
					Ash = Value

				Case "NDIP (%DM)", "NDIP_DM"
					' The %DM forms convert using the current CP or NDF, so edit order matters. CP
					' must be set before NDIP (%DM) or ADIP (%DM), and NDF before Lignin (%DM).
					NDIP_DM = Value

				Case "ADIP (%DM)", "ADIP_DM"
					ADIP_DM = Value

				Case "Lignin (%DM)", "Lignin_DM"
					Lignin_DM = Value

				Case "Ether Extract (%DM)", "EE", "EE (%DM)"
					EE = Value

				Case "TFA (%EE)", "TFA_EE"
					TFA_EE = Value

				Case "C12:0 (%TFA)", "C12_0"
					C12_0 = Value

				Case "C14:0 (%TFA)", "C14_0"
					C14_0 = Value

				Case "C16:0 (%TFA)", "C16_0"
					C16_0 = Value

				Case "C16:1 (%TFA)", "C16_1"
					C16_1 = Value

				Case "C18:0 (%TFA)", "C18_0"
					C18_0 = Value

				Case "C18:1 Trans (%TFA)", "C18_1_Trans"
					C18_1_Trans = Value

				Case "C18:1 Cis (%TFA)", "C18_1_Cis"
					C18_1_Cis = Value

				Case "C18:2 (%TFA)", "C18_2"
					C18_2 = Value

				Case "C18:3 (%TFA)", "C18_3"
					C18_3 = Value

				Case "Other Lipid (%TFA)", "Other Lipid", "OtherLipid (%TFA)", "OtherLipid"
					OtherLipid = Value

				Case "Ca (%DM)", "Ca"
					Ca = Value

				Case "P (%DM)", "P"
					P = Value

				Case "CoProduct", "COPRODUCT", "Co_Product"
					CoProduct = Value

				Case "Prot-A ID (%DM)", "Prot_A_ID", "Prt-A ID (%DM)", "Prt_A ID (%DM)"
					Prot_A_ID = Value

				Case "Prot-B1 ID (%DM)", "Prot_B1_ID", "Prt-B1 ID (%DM)"
					Prot_B1_ID = Value

				Case "Prot-B2 ID (%DM)", "Prot_B2_ID", "Prt-B2 ID (%DM)"
					Prot_B2_ID = Value

				Case "PAF"
					PAF = Value

			End Select
		Catch ex As Exception
			' Rewrapping keeps only the message; the original exception type and stack trace are
			' not passed on.
			Throw New ApplicationException(ex.Message)
		End Try

		' An empty EditedBy leaves LastEditedBy unchanged.
		If EditedBy <> "" Then
			LastEditedBy = EditedBy
		End If

		' LUD defaults to a fixed earliest date, and only a later date overwrites LastUpdateDate.
		If LUD > #1/1/1900# Then
			LastUpdateDate = LUD
		End If

		Return "OK"
	End Function


End Class
