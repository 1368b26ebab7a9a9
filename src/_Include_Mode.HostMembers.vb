Partial Public Class _Include_Mode

	Public Property Creat_ContClass() As Object
		Get
			On Error Resume Next
			Creat_ContClass = SytavexPersonal_Host_Class_Object.Creat_ContClass()
			If Err.Number = 438 Then
				Err.Clear()
				Creat_ContClass = Slot1
			End If
		End Get
		Set(NewCreat_ContClass As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.Creat_ContClass = NewCreat_ContClass
			If Err.Number = 438 Then
				Err.Clear()
				Slot1 = NewCreat_ContClass
			End If
		End Set
	End Property

	Public Property SortID() As Object
		Get
			On Error Resume Next
			SortID = SytavexPersonal_Host_Class_Object.SortID()
			If Err.Number = 438 Then
				Err.Clear()
				SortID = Slot2
			End If
		End Get
		Set(NewSortID As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.SortID = NewSortID
			If Err.Number = 438 Then
				Err.Clear()
				Slot2 = NewSortID
			End If
		End Set
	End Property

	Public Property ClassID() As Object
		Get
			On Error Resume Next
			ClassID = SytavexPersonal_Host_Class_Object.ClassID()
			If Err.Number = 438 Then
				Err.Clear()
				ClassID = Slot3
			End If
		End Get
		Set(NewClassID As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.ClassID = NewClassID
			If Err.Number = 438 Then
				Err.Clear()
				Slot3 = NewClassID
			End If
		End Set
	End Property

	Public Property Mode() As Object
		Get
			On Error Resume Next
			Mode = SytavexPersonal_Host_Class_Object.Mode()
			If Err.Number = 438 Then
				Err.Clear()
				Mode = Slot4
			End If
		End Get
		Set(NewMode As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.Mode = NewMode
			If Err.Number = 438 Then
				Err.Clear()
				Slot4 = NewMode
			End If
		End Set
	End Property

	Public Property SytavexPersonal_Action() As Object
		Get
			On Error Resume Next
			SytavexPersonal_Action = SytavexPersonal_Host_Class_Object.SytavexPersonal_Action()
			If Err.Number = 438 Then
				Err.Clear()
				SytavexPersonal_Action = Slot5
			End If
		End Get
		Set(NewSytavexPersonal_Action As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.SytavexPersonal_Action = NewSytavexPersonal_Action
			If Err.Number = 438 Then
				Err.Clear()
				Slot5 = NewSytavexPersonal_Action
			End If
		End Set
	End Property

	Public Property ResultSet() As Object
		Get
			On Error Resume Next
			ResultSet = SytavexPersonal_Host_Class_Object.Rs()
			If Err.Number = 438 Then
				Err.Clear()
				ResultSet = Slot6
			End If
		End Get
		Set(NewRs As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.Rs = NewRs
			If Err.Number = 438 Then
				Err.Clear()
				Slot6 = NewRs
			End If
		End Set
	End Property

	Public Property SortName() As Object
		Get
			On Error Resume Next
			SortName = SytavexPersonal_Host_Class_Object.SortName()
			If Err.Number = 438 Then
				Err.Clear()
				SortName = Slot7
			End If
		End Get
		Set(NewSortName As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.SortName = NewSortName
			If Err.Number = 438 Then
				Err.Clear()
				Slot7 = NewSortName
			End If
		End Set
	End Property

	Public Property SortDirName() As Object
		Get
			On Error Resume Next
			SortDirName = SytavexPersonal_Host_Class_Object.SortDirName()
			If Err.Number = 438 Then
				Err.Clear()
				SortDirName = Slot8
			End If
		End Get
		Set(NewSortDirName As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.SortDirName = NewSortDirName
			If Err.Number = 438 Then
				Err.Clear()
				Slot8 = NewSortDirName
			End If
		End Set
	End Property

	Public Property SortMode() As Object
		Get
			On Error Resume Next
			SortMode = SytavexPersonal_Host_Class_Object.SortMode()
			If Err.Number = 438 Then
				Err.Clear()
				SortMode = Slot9
			End If
		End Get
		Set(NewSortMode As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.SortMode = NewSortMode
			If Err.Number = 438 Then
				Err.Clear()
				Slot9 = NewSortMode
			End If
		End Set
	End Property

	Public Property ClassName() As Object
		Get
			On Error Resume Next
			ClassName = SytavexPersonal_Host_Class_Object.ClassName()
			If Err.Number = 438 Then
				Err.Clear()
				ClassName = Slot10
			End If
		End Get
		Set(NewClassName As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.ClassName = NewClassName
			If Err.Number = 438 Then
				Err.Clear()
				Slot10 = NewClassName
			End If
		End Set
	End Property

	Public Property ClassCreatName() As Object
		Get
			On Error Resume Next
			ClassCreatName = SytavexPersonal_Host_Class_Object.ClassCreatName()
			If Err.Number = 438 Then
				Err.Clear()
				ClassCreatName = Slot11
			End If
		End Get
		Set(NewClassCreatName As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.ClassCreatName = NewClassCreatName
			If Err.Number = 438 Then
				Err.Clear()
				Slot11 = NewClassCreatName
			End If
		End Set
	End Property

	Public Property ModeMenu() As Object
		Get
			On Error Resume Next
			ModeMenu = SytavexPersonal_Host_Class_Object.ModeMenu()
			If Err.Number = 438 Then
				Err.Clear()
				ModeMenu = Slot12
			End If
		End Get
		Set(NewModeMenu As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.ModeMenu = NewModeMenu
			If Err.Number = 438 Then
				Err.Clear()
				Slot12 = NewModeMenu
			End If
		End Set
	End Property

	Public Property Connection() As Object
		Get
			On Error Resume Next
			Connection = SytavexPersonal_Host_Class_Object.conn()
			If Err.Number = 438 Then
				Err.Clear()
				Connection = Slot13
			End If
		End Get
		Set(Newconn As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.conn = Newconn
			If Err.Number = 438 Then
				Err.Clear()
				Slot13 = Newconn
			End If
		End Set
	End Property

	Public Sub SytaVex_CreatFile(ByRef Mode As Object, ByRef ModeMenu As Object, ByRef ContID As Object)
		SytavexPersonal_Host_Class_Object.SytaVex_CreatFile(Mode, ModeMenu, ContID)
	End Sub

	Public Function SytaVex_ReqNum(ByRef StrName As Object) As Object
		SytaVex_ReqNum = SytavexPersonal_Host_Class_Object.SytaVex_ReqNum(StrName)
	End Function

	Public Function SytaVex_Eck(ByRef InChar As Object) As Object
		SytaVex_Eck = SytavexPersonal_Host_Class_Object.SytaVex_Eck(InChar)
	End Function

	Public Function FsoDelFile(ByRef FileName As Object) As Object
		FsoDelFile = SytavexPersonal_Host_Class_Object.FsoDelFile(FileName)
	End Function
End Class
