Imports System

Partial Module modTypes

	''' <summary>
	''' The three outcomes a validation check reports: rejected, accepted, or no input given.
	''' </summary>
	Public Enum ValidateDataType
		VALINVALID
		VALVALID
		VALEMPTY
	End Enum

	''' <summary>
	''' One food entry, with its calories split into carb, protein and fat parts, plus a quantity.
	''' </summary>
	Public Structure SBIndividualFoodListData
		Public Description As String
		Public ServingSize As String
		Public CarbCal As Integer
		Public ProteinCal As Integer
		Public FatCal As Integer
		Public Quantity As Integer
	End Structure

	''' <summary>
	''' A named day and its food entries; FoodList stays Nothing until it is dimensioned.
	''' </summary>
	Public Structure SBDayFoodListData
		Public Description As String
		Public FoodList() As SBIndividualFoodListData
	End Structure

	''' <summary>
	''' The flat working copy of the settings. It holds the same values as SBFileDataType, but
	''' DayList is an array of days where the file type holds a single Days entry.
	''' </summary>
	Public Structure SBEditData
		Public APPLICATIONNAME As String
		Public APPLICATIONPATH As String
		Public APPLICATIONDIR As String
		Public intAge As Integer
		Public sngWeight As Single
		Public sngHeight As Single
		Public sngTargetWeeklyChange As Single
		Public sngProteinWeightRatio As Single
		Public sngDailyHealthyFats As Single
		Public sngDailyActivityLevel As Single
		Public blnMetric As Boolean
		Public blnFemale As Boolean
		Public DayList() As SBDayFoodListData
		Public intMeals As Integer
		Public intServings As Integer
	End Structure

	Public Structure FileExtendedPropertiesType
		Public APPLICATIONNAME As String
		Public APPLICATIONPATH As String
	End Structure

	Public Structure FileBaseDataType
		Public Age As Integer
		Public Weight As Single
		Public Height As Single
		Public TargetWeeklyChange As Single
		Public ProteinWeightRatio As Single
		Public DailyHealthyFats As Single
		Public DailyActivityLevel As Single
	End Structure

	''' <summary>
	''' The saved-file layout groups the settings into nested structures; Days is one day, not an
	''' array.
	''' </summary>
	Public Structure SBFileDataType
		Public ExtendedProperties As FileExtendedPropertiesType
		Public BaseData As FileBaseDataType
		Public Metric As Boolean
		Public Female As Boolean
		Public Days As SBDayFoodListData
		Public Meals As Integer
		Public Servings As Integer
	End Structure

End Module
