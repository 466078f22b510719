Imports System
Imports System.Math
Imports System.Windows
Imports System.Windows.Forms
Imports System.Data

Public Class clsSB

	'Flags
	Private blnInit As Boolean = False						'Initialized?
	Private objActivityLevels() As ActivityLevelStructure
	Private blnMetric As Boolean = False
	Private blnFemale As Boolean = False

	'Private Data Members
	'biometric data
	Private sngBMI As Single = 0							'BMI Status

	'weights
	Private sngSmallFrameMinWeight As Single = 0			'minimum weight for small frame (pounds)
	Private sngSmallFrameMaxWeight As Single = 0			'maximum weight for small frame (pounds)
	Private sngMediumFrameMinWeight As Single = 0			'minimum weight for medium frame (pounds)
	Private sngMediumFrameMaxWeight As Single = 0			'maximum weight for medium frame (pounds)
	Private sngLargeFrameMinWeight As Single = 0			'minimum weight for Large frame (pounds)
	Private sngLargeFrameMaxWeight As Single = 0			'maximum weight for Large frame (pounds)

	'energy expenditure
	Private intBEE As Integer = 0							'basal energy expenditure (daily calories)
	Private intTotalDailyEnergyExp As Integer = 0			'total daily energy expenditure (daily calories)

	'target calorie
	Private intDailyCalorieTgt As Integer = 0				'daily calorie target (daily calories)

	'target macronutrients
	'calories
	Private intDailyCarbCalories As Integer = 0
	Private intDailyProteinCalories As Integer = 0
	Private intDailyFatCalories As Integer = 0
	'grams
	Private intDailyCarbGrams As Integer = 0				'daily target grams of carbs
	Private intDailyProteinGrams As Integer = 0				'daily target grams of protein
	Private intDailyFatGrams As Integer = 0					'daily target grams of fat
	'percents
	Private sngDailyCarbPercent As Single = 0				'daily carb/calorie percent
	Private sngDailyProteinPercent As Single = 0			'daily protein/calorie percent
	Private sngDailyFatPercent As Single = 0				'daily fat/calorie percent

	'minimum water intake
	Private sngDailyWaterMinimum As Single = 0

	'minimum meal frequency (per day)
	Private intMinimumMealsDaily As Integer = 0

	'object holding the validation object
	Private clsValidations As New clsValidation

	Private Const BMI_a As Single = 703.07								'BMI calculation constants
	Private Const mBMI_ideal As Single = 20.7							'Male BMI ideal
	Private Const fBMI_ideal As Single = 19.1							'Female BMI ideal
	Private Const mBMI_over As Single = 26.4							'Male BMI overweight
	Private Const fBMI_over As Single = 25.8							'Female BMI overweight
	Private Const mFRAME_s As Single = 0.27								'(M) small frame multiplier
	Private Const fFRAME_s As Single = 0.33								'(F) small frame multiplier
	Private Const mFRAME_m As Single = 0.38								'(M) medium frame multiplier
	Private Const fFRAME_m As Single = 0.37								'(F) medium frame multiplier
	Private Const mFRAME_l As Single = 0.6								'(M) large frame multiplier
	Private Const fFRAME_l As Single = 0.48								'(F) large frame multiplier
	Private Const mFRAME_e As Single = 0.36								'(M) medium frame offset
	Private Const fFRAME_e As Single = 0.44								'(F) medium frame offset
	Private Const mBEE_a As Single = 66.5								'(M) BEE constants
	Private Const fBEE_a As Single = 655.1								'(F) BEE constants
	Private Const mBEE_W As Single = 6.237								'(M) BEE constants
	Private Const fBEE_W As Single = 4.338								'(F) BEE constants
	Private Const mBEE_H As Single = 12.708								'(M) BEE constants
	Private Const fBEE_H As Single = 4.699								'(F) BEE constants
	Private Const mBEE_Ag As Single = 6.775								'(M) BEE constants
	Private Const fBEE_Ag As Single = 4.676								'(F) BEE constants
	''' <summary>
	''' These working fields are filled from the male or female constants by GetData and stay zero
	''' until then.
	''' </summary>
	Private BMI_ideal As Single = 0										'BMI ideal
	Private BMI_over As Single = 0										'BMI overweight
	Private FRAME_s As Single = 0										'small frame multiplier
	Private FRAME_m As Single = 0										'medium frame multiplier
	Private FRAME_l As Single = 0										'large frame multiplier
	Private FRAME_e As Single = 0										'medium frame offset
	Private BEE_a As Single = 0											'BEE constants
	Private BEE_W As Single = 0											'BEE constants
	Private BEE_H As Single = 0											'BEE constants
	Private BEE_Ag As Single = 0										'BEE constants
	Private Const LBWK_DEF As Single = 500								'daily calories per pound/week change
	Private Const PROg As Single = 4									'calories per gram of protein
	Private Const CARBg As Single = 4									'calories per gram of carb
	Private Const FATg As Single = 9									'calories per gram of fat
	Private Const MIN_H2O As Single = 0.66								'minimum ounces of water per pound of body weight
	Private Const MAX_PRO As Single = 40								'maximum number of grams of protein per meal
	Private ReadOnly AL_DESC() As String = { _
		"Sedentary" _
		, "Somewhat Active" _
		, "Average" _
		, "Above Average (1 hr/day)" _
		, "Very Active (2 hrs/day)" _
		, "More than 2hrs/day" _
		, "Professional Athlete" _
		}
	''' <summary>
	''' Each factor pairs by index with AL_DESC and lies inside clsValidation's 1 to 2 activity
	''' range.
	''' </summary>
	Private ReadOnly AL_VAL() As Single = { _
		1.2 _
		, 1.3 _
		, 1.4 _
		, 1.5 _
		, 1.6 _
		, 1.7 _
		, 1.8 _
		}

	''' <summary>
	''' These input fields are Shared, so every clsSB instance reads and writes the same age,
	''' weight, height and goal values. Setting Weight on one instance changes what GetData computes
	''' on all of them.
	''' </summary>
	Private Shared intAge As Integer = 0							'User Age in years
	Private Shared sngWeight As Single = 0							'User Weight in pounds
	Private Shared sngTargetWeeklyChange As Single = 0				'User Target Weekly change in pounds
	Private Shared sngProteinWeightRatio As Single = 0				'Protien/Bodyweight ratio (grams/pound)
	Private Shared sngHeight As Single = 0							'User Height in inches
	Private Shared sngDailyHealthyFats As Single = 0				'Daily healthy fats/total calories
	Private Shared sngDailyActivityLevel As Single = 0				'User Activity LevelMeasured as the ratio of daily activity times to daily rest (basal) times

	Public ReadOnly Property Validations() As clsValidation
		Get
			Return clsValidations
		End Get
	End Property

	Public Property DailyActivityLevel() As Single
		Get
			Return sngDailyActivityLevel
		End Get
		Set(ByVal Value As Single)
			sngDailyActivityLevel = Value
		End Set
	End Property

	Public Property DailyHealthyFats() As Single
		Get
			Return sngDailyHealthyFats
		End Get

		Set(ByVal Value As Single)
			sngDailyHealthyFats = Value
		End Set
	End Property

	Public ReadOnly Property MinimumMealsDaily() As Integer
		Get
			Return intMinimumMealsDaily
		End Get
	End Property

	Public ReadOnly Property DailyWaterMinimum() As Single
		Get
			Return sngFormatData(blnMetric, sngDailyWaterMinimum, UnitType.OutLiquid)
		End Get
	End Property

	Public ReadOnly Property DailyFatPercent() As Single
		Get
			Return sngDailyFatPercent
		End Get
	End Property

	Public ReadOnly Property DailyProteinPercent() As Single
		Get
			Return sngDailyProteinPercent
		End Get
	End Property

	Public ReadOnly Property DailyCarbPercent() As Single
		Get
			Return sngDailyCarbPercent
		End Get
	End Property

	Public ReadOnly Property DailyFatGrams() As Integer
		Get
			Return intDailyFatGrams
		End Get
	End Property

	Public ReadOnly Property DailyProteinGrams() As Integer
		Get
			Return intDailyProteinGrams
		End Get
	End Property

	Public ReadOnly Property DailyCarbGrams() As Integer
		Get
			Return intDailyCarbGrams
		End Get
	End Property

	Public ReadOnly Property DailyFatCalories() As Integer
		Get
			Return intDailyFatCalories
		End Get
	End Property

	Public ReadOnly Property DailyProteinCalories() As Integer
		Get
			Return intDailyProteinCalories
		End Get
	End Property

	Public ReadOnly Property DailyCarbCalories() As Integer
		Get
			Return intDailyCarbCalories
		End Get
	End Property

	Public ReadOnly Property DailyCalorieTgt() As Integer
		Get
			Return intDailyCalorieTgt
		End Get
	End Property

	Public ReadOnly Property TotalDailyEnergyExp() As Integer
		Get
			Return intTotalDailyEnergyExp
		End Get
	End Property

	Public ReadOnly Property BEE() As Integer
		Get
			Return intBEE
		End Get
	End Property

	Public ReadOnly Property LargeFrameMaxWeight() As Single
		Get
			Return sngFormatData(blnMetric, sngLargeFrameMaxWeight, UnitType.OutWeight)
		End Get
	End Property

	Public ReadOnly Property LargeFrameMinWeight() As Single
		Get
			Return sngFormatData(blnMetric, sngLargeFrameMinWeight, UnitType.OutWeight)
		End Get
	End Property

	Public ReadOnly Property MediumFrameMaxWeight() As Single
		Get
			Return sngFormatData(blnMetric, sngMediumFrameMaxWeight, UnitType.OutWeight)
		End Get
	End Property

	Public ReadOnly Property MediumFrameMinWeight() As Single
		Get
			Return sngFormatData(blnMetric, sngMediumFrameMinWeight, UnitType.OutWeight)
		End Get
	End Property

	Public ReadOnly Property SmallFrameMaxWeight() As Single
		Get
			Return sngFormatData(blnMetric, sngSmallFrameMaxWeight, UnitType.OutWeight)
		End Get
	End Property

	Public ReadOnly Property SmallFrameMinWeight() As Single
		Get
			Return sngFormatData(blnMetric, sngSmallFrameMinWeight, UnitType.OutWeight)
		End Get
	End Property

	Public ReadOnly Property BMI() As Single
		Get
			Return sngBMI
		End Get
	End Property

	Public Property Height() As Single
		Get
			Return sngFormatData(blnMetric, sngHeight, UnitType.OutLength)
		End Get

		Set(ByVal Value As Single)
			sngHeight = sngFormatData(blnMetric, Value, UnitType.InLength)
		End Set
	End Property

	Public Property Female() As Boolean
		Get
			Return blnFemale
		End Get

		Set(ByVal Value As Boolean)

			' Recalculates only on an actual change, because GetData is where the sex constants
			' are picked.
			If blnFemale <> Value Then
				blnFemale = Value
				GetData()
			End If

		End Set
	End Property

	''' <summary>
	''' Stored values stay in pounds and inches, so switching this only changes what the converting
	''' getters report. Set it before assigning Height, Weight or TargetWeeklyChange, because their
	''' setters convert with the flag current at that moment.
	''' </summary>
	Public Property Metric() As Boolean
		Get
			Return blnMetric
		End Get

		Set(ByVal Value As Boolean)
			blnMetric = Value
		End Set
	End Property

	''' <summary>
	''' Stored without unit conversion. GetData multiplies it by the weight in pounds, so it is
	''' always grams per pound.
	''' </summary>
	Public Property ProteinWeightRatio() As Single
		Get
			Return sngProteinWeightRatio
		End Get

		Set(ByVal Value As Single)
			sngProteinWeightRatio = Value
		End Set
	End Property

	Public Property TargetWeeklyChange() As Single

		Get
			Return sngFormatData(blnMetric, sngTargetWeeklyChange, UnitType.OutWeight)
		End Get

		Set(ByVal Value As Single)
			sngTargetWeeklyChange = sngFormatData(blnMetric, Value, UnitType.InWeight)
		End Set

	End Property

	Public Property Weight() As Single

		Get
			Return sngFormatData(blnMetric, sngWeight, UnitType.OutWeight)
		End Get

		Set(ByVal Value As Single)
			sngWeight = sngFormatData(blnMetric, Value, UnitType.InWeight)
		End Set

	End Property

	Public Property Age() As Integer

		Get
			Return intAge
		End Get

		Set(ByVal Value As Integer)
			intAge = Value
		End Set

	End Property

	Friend ReadOnly Property ActivityLevels() As ActivityLevelStructure()
		Get
			Return objActivityLevels
		End Get
	End Property

	''' <summary>
	''' Loads default inputs and enables GetData. It does not calculate, so GetData must be called
	''' afterwards to fill the outputs.
	''' </summary>
	Public Sub StartUp()
		Const strMODULE As String = "clsSB.StartUp"

		Try

			BeginProc(strMODULE)

			SetDefaults()

			blnInit = True

			EndProc(strMODULE)

		Catch excError As System.Exception

			ErrorMessage(strMODULE, excError)

		End Try

	End Sub

	''' <summary>
	''' Recomputes every derived figure from the current inputs. Only the Female setter calls it, so
	''' after changing any other input the caller must call GetData again. If a step throws, the
	''' figures after it keep their previous values.
	''' </summary>
	Public Sub GetData()
		Const strMODULE As String = "clsSB.GetData"

		Try

			BeginProc(strMODULE)

			' Nothing is calculated until StartUp has run. Until then every output keeps its last
			' value, zero at first, and ActivityLevels stays Nothing.
			If blnInit = True Then

				' The sex-specific constants must be copied into the working fields before any
				' formula below uses them.
				If blnFemale Then

					LogMessage(strMODULE, "Female")

					BMI_ideal = fBMI_ideal
					BMI_over = fBMI_over
					FRAME_s = fFRAME_s
					FRAME_m = fFRAME_m
					FRAME_l = fFRAME_l
					FRAME_e = fFRAME_e
					BEE_a = fBEE_a
					BEE_W = fBEE_W
					BEE_H = fBEE_H
					BEE_Ag = fBEE_Ag

				Else

					LogMessage(strMODULE, "Male")

					BMI_ideal = mBMI_ideal
					BMI_over = mBMI_over
					FRAME_s = mFRAME_s
					FRAME_m = mFRAME_m
					FRAME_l = mFRAME_l
					FRAME_e = mFRAME_e
					BEE_a = mBEE_a
					BEE_W = mBEE_W
					BEE_H = mBEE_H
					BEE_Ag = mBEE_Ag

				End If

				'BMI
				sngBMI = BMI_a * sngWeight / (sngHeight * sngHeight)
				LogMessage(strMODULE, "sngBMI=" & sngBMI.ToString)

				'small frame min weight
				sngSmallFrameMinWeight = Int(BMI_ideal / (BMI_a / (sngHeight * sngHeight)))
				LogMessage(strMODULE, "sngSmallFrameMinWeight=" & sngSmallFrameMinWeight.ToString)

				'large frame max weight
				sngLargeFrameMaxWeight = Ceiling(BMI_over / (BMI_a / (sngHeight * sngHeight)))
				LogMessage(strMODULE, "sngLargeFrameMaxWeight=" & sngLargeFrameMaxWeight.ToString)

				'small frame max weight
				sngSmallFrameMaxWeight = Ceiling(sngSmallFrameMinWeight + ((sngLargeFrameMaxWeight - sngSmallFrameMinWeight) * FRAME_s))
				LogMessage(strMODULE, "sngSmallFrameMaxWeight=" & sngSmallFrameMaxWeight.ToString)

				'medium frame min weight
				sngMediumFrameMinWeight = Int(sngSmallFrameMinWeight + (sngLargeFrameMaxWeight - sngSmallFrameMinWeight) * FRAME_e - (sngLargeFrameMaxWeight - sngSmallFrameMinWeight) * FRAME_m * 0.5)
				LogMessage(strMODULE, "sngMediumFrameMinWeight=" & sngMediumFrameMinWeight.ToString)

				'medium frame max weight
				sngMediumFrameMaxWeight = Ceiling(sngSmallFrameMinWeight + (sngLargeFrameMaxWeight - sngSmallFrameMinWeight) * FRAME_e + (sngLargeFrameMaxWeight - sngSmallFrameMinWeight) * FRAME_m * 0.5)
				LogMessage(strMODULE, "sngMediumFrameMaxWeight=" & sngMediumFrameMaxWeight.ToString)

				'large frame min weight
				sngLargeFrameMinWeight = Ceiling(sngLargeFrameMaxWeight - ((sngLargeFrameMaxWeight - sngSmallFrameMinWeight) * FRAME_l))
				LogMessage(strMODULE, "sngLargeFrameMinWeight=" & sngLargeFrameMinWeight.ToString)

				'Basal Energy Expenditure
				intBEE = BEE_a + BEE_W * sngWeight + BEE_H * sngHeight - (BEE_Ag * intAge)
				LogMessage(strMODULE, "intBEE=" & intBEE.ToString)


				'Total Daily Energy Expenditure
				intTotalDailyEnergyExp = intBEE * sngDailyActivityLevel
				LogMessage(strMODULE, "intTotalDailyEnergyExp=" & intTotalDailyEnergyExp.ToString)

				'daily calorie target
				intDailyCalorieTgt = intTotalDailyEnergyExp + LBWK_DEF * sngTargetWeeklyChange
				LogMessage(strMODULE, "intDailyCalorieTgt=" & intDailyCalorieTgt.ToString)

				'daily protein target grams
				intDailyProteinGrams = sngProteinWeightRatio * sngWeight
				LogMessage(strMODULE, "intDailyProteinGrams=" & intDailyProteinGrams.ToString)

				'daily protein target calories
				intDailyProteinCalories = sngProteinWeightRatio * sngWeight * PROg
				LogMessage(strMODULE, "intDailyProteinCalories=" & intDailyProteinCalories.ToString)

				'daily protein/calorie percent
				sngDailyProteinPercent = intDailyProteinCalories / intDailyCalorieTgt
				LogMessage(strMODULE, "sngDailyProteinPercent=" & sngDailyProteinPercent.ToString)

				'daily fat/calorie percent
				sngDailyFatPercent = sngDailyHealthyFats
				LogMessage(strMODULE, "sngDailyFatPercent=" & sngDailyFatPercent.ToString)

				'daily fat target calories
				intDailyFatCalories = intDailyCalorieTgt * sngDailyFatPercent
				LogMessage(strMODULE, "intDailyFatCalories=" & intDailyFatCalories.ToString)

				'daily fat target grams
				intDailyFatGrams = intDailyCalorieTgt * sngDailyFatPercent / FATg
				LogMessage(strMODULE, "intDailyFatGrams=" & intDailyFatGrams.ToString)

				'daily carb target calories
				intDailyCarbCalories = intDailyCalorieTgt - (intDailyProteinCalories + intDailyFatCalories)
				LogMessage(strMODULE, "intDailyCarbCalories=" & intDailyCarbCalories.ToString)

				'daily carb target grams
				intDailyCarbGrams = intDailyCarbCalories / CARBg
				LogMessage(strMODULE, "intDailyCarbGrams=" & intDailyCarbGrams.ToString)

				'daily carb/calorie percent
				sngDailyCarbPercent = intDailyCarbCalories / intDailyCalorieTgt
				LogMessage(strMODULE, "sngDailyCarbPercent=" & sngDailyCarbPercent.ToString)

				'daily water target
				sngDailyWaterMinimum = MIN_H2O * sngWeight
				LogMessage(strMODULE, "sngDailyWaterMinimum=" & sngDailyWaterMinimum.ToString)

				'minimum number of meals per day
				intMinimumMealsDaily = Ceiling(intDailyProteinGrams / MAX_PRO)
				LogMessage(strMODULE, "intMinimumMealsDaily=" & intMinimumMealsDaily.ToString)

				'activity levels
				ReDim objActivityLevels((AL_VAL.Length - 1))
				For intLevel As Integer = 0 To AL_VAL.Length - 1
					objActivityLevels(intLevel).Description = AL_DESC(intLevel)
					objActivityLevels(intLevel).Value = AL_VAL(intLevel)
				Next

			End If

			EndProc(strMODULE)

		Catch excError As System.Exception

			ErrorMessage(strMODULE, excError)

		End Try

	End Sub

	Public Sub SetData()

	End Sub

	''' <summary>
	''' Resets only the shared inputs, in pounds and inches, so other instances are reset too.
	''' Metric and Female keep their values.
	''' </summary>
	Private Sub SetDefaults()
		Const strMODULE As String = "clsSB.SetDefaults"

		Try

			BeginProc(strMODULE)

			'defaults
			intAge = 40
			sngHeight = 70
			sngWeight = 200
			sngTargetWeeklyChange = -1
			sngProteinWeightRatio = 1
			sngDailyHealthyFats = 0.2
			sngDailyActivityLevel = 1.4

			EndProc(strMODULE)

		Catch excError As Exception

			ErrorMessage(strMODULE, excError)

		End Try

	End Sub

End Class
