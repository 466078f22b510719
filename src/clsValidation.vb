' Keeps fixed inclusive ranges for the user inputs that clsSB works with, and checks single values
' against them. clsSB creates one instance and exposes it through its Validations property. Each
' Validate function returns True only when its argument lies between the matching Min and Max,
' both ends included. Nothing in the file changes the ranges after construction.
Imports System

Public Class clsValidation

	'reference ranges
	Public ReadOnly AgeMin As Integer
	Public ReadOnly AgeMax As Integer
	Public ReadOnly HeightMin As Single
	Public ReadOnly HeightMax As Single
	Public ReadOnly WeightMin As Single
	Public ReadOnly WeightMax As Single
	Public ReadOnly TargetWeeklyChangeMin As Single
	Public ReadOnly TargetWeeklyChangeMax As Single
	Public ReadOnly ProteinWeightRatioMin As Single
	Public ReadOnly ProteinWeightRatioMax As Single
	Public ReadOnly DailyHealthyFatsMin As Single
	Public ReadOnly DailyHealthyFatsMax As Single
	Public ReadOnly DailyActivityLevelMin As Single
	Public ReadOnly DailyActivityLevelMax As Single

	''' <summary>
	''' ReadOnly fields can be assigned only in their declaration or in a constructor, so these
	''' ranges are fixed for the life of each instance.
	''' </summary>
	Public Sub New()
		'sets reference ranges
		AgeMin = 18
		AgeMax = 99
		HeightMin = 48
		HeightMax = 250
		WeightMin = 35
		WeightMax = 400
		' Negative values are allowed, so both loss and gain per week pass; clsSB's default of -1
		' lies inside this range.
		TargetWeeklyChangeMin = -3
		TargetWeeklyChangeMax = 3
		ProteinWeightRatioMin = 0
		ProteinWeightRatioMax = 5
		' clsSB uses DailyHealthyFats directly as the fat share of the calorie target, so it is a
		' fraction; clsSB's default of 0.2 lies between 0 and 1.
		DailyHealthyFatsMin = 0
		DailyHealthyFatsMax = 1
		' All of clsSB's activity-level values (1.2 through 1.8) and its default of 1.4 lie inside
		' this range.
		DailyActivityLevelMin = 1
		DailyActivityLevelMax = 2
	End Sub

	Public Function ValidateDailyActivityLevel(ByVal DailyActivityLevel As Single) As Boolean
		Const strMODULE As String = "clsValidation.ValidateDailyActivityLevel"

		Try

			BeginProc(strMODULE)

			' Both bounds are inclusive: 2 passes and 2.01 fails. A NaN argument fails both
			' comparisons and returns False.
			If DailyActivityLevel >= DailyActivityLevelMin And _
					DailyActivityLevel <= DailyActivityLevelMax Then
				ValidateDailyActivityLevel = True
			Else
				ValidateDailyActivityLevel = False
			End If

			EndProc(strMODULE)

		Catch excError As Exception

			' If an exception occurs before the result is assigned, the function returns the
			' Boolean default, False, so the value is treated as invalid.
			ErrorMessage(strMODULE, excError)

		End Try

	End Function

	Public Function ValidateDailyHealthyFats(ByVal DailyHealthyFats As Single) As Boolean
		Const strMODULE As String = "clsValidation.ValidateDailyHealthyFats"

		Try

			BeginProc(strMODULE)

			If DailyHealthyFats >= DailyHealthyFatsMin And _
					DailyHealthyFats <= DailyHealthyFatsMax Then
				ValidateDailyHealthyFats = True
			Else
				ValidateDailyHealthyFats = False
			End If

			EndProc(strMODULE)

		Catch excError As Exception

			ErrorMessage(strMODULE, excError)

		End Try

	End Function

	Public Function ValidateProteinWeightRatio(ByVal ProteinWeightRatio As Single) As Boolean
		Const strMODULE As String = "clsValidation.ValidateProteinWeightRatio"

		Try

			BeginProc(strMODULE)

			If ProteinWeightRatio >= ProteinWeightRatioMin And _
					ProteinWeightRatio <= ProteinWeightRatioMax Then
				ValidateProteinWeightRatio = True
			Else
				ValidateProteinWeightRatio = False
			End If

			EndProc(strMODULE)

		Catch excError As Exception

			ErrorMessage(strMODULE, excError)

		End Try

	End Function

	Public Function ValidateTargetWeeklyChange(ByVal TargetWeeklyChange As Single) As Boolean
		Const strMODULE As String = "clsValidation.ValidateTargetWeeklyChange"

		Try

			BeginProc(strMODULE)

			If TargetWeeklyChange >= TargetWeeklyChangeMin And _
					TargetWeeklyChange <= TargetWeeklyChangeMax Then
				ValidateTargetWeeklyChange = True
			Else
				ValidateTargetWeeklyChange = False
			End If

			EndProc(strMODULE)

		Catch excError As Exception

			ErrorMessage(strMODULE, excError)

		End Try

	End Function

	Public Function ValidateAge(ByVal Age As Integer) As Boolean
		Const strMODULE As String = "clsValidation.ValidateAge"

		Try

			BeginProc(strMODULE)

			' Age is an Integer, so the ends 18 and 99 pass and 17 and 100 fail.
			If Age >= AgeMin And Age <= AgeMax Then
				ValidateAge = True
			Else
				ValidateAge = False
			End If

			EndProc(strMODULE)

		Catch excError As Exception

			ErrorMessage(strMODULE, excError)

		End Try

	End Function

	Public Function ValidateHeight(ByVal Height As Single) As Boolean
		Const strMODULE As String = "clsValidation.ValidateHeight"

		Try

			BeginProc(strMODULE)

			If Height >= HeightMin And Height <= HeightMax Then
				ValidateHeight = True
			Else
				ValidateHeight = False
			End If

			EndProc(strMODULE)

		Catch excError As Exception

			ErrorMessage(strMODULE, excError)

		End Try

	End Function

	Public Function ValidateWeight(ByVal Weight As Single) As Boolean
		Const strMODULE As String = "clsValidation.ValidateWeight"

		Try

			BeginProc(strMODULE)

			If Weight >= WeightMin And Weight <= WeightMax Then
				ValidateWeight = True
			Else
				ValidateWeight = False
			End If

			EndProc(strMODULE)

		Catch excError As Exception

			ErrorMessage(strMODULE, excError)

		End Try

	End Function

End Class
