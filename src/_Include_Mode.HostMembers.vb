Partial Public Class _Include_Mode

	''' <summary>
	''' Each property in this class reads and writes the host's member of the same name through late
	''' binding. Error 438, raised when the host has no such member, switches to a private fallback
	''' field, so the value then lives only in this instance.
	''' </summary>
	Public Property Creat_ContClass() As Object
		Get
			On Error Resume Next
			' Any error other than 438 is swallowed by On Error Resume Next, and the getter
			' returns Nothing.
			Creat_ContClass = SytavexPersonal_Host_Class_Object.Creat_ContClass()
			If Err.Number = 438 Then
				Err.Clear()
				Creat_ContClass = _creatContClassFallback
			End If
		End Get
		Set(NewCreat_ContClass As Object)
			On Error Resume Next
			' On the set side, error 438 stores the value in the fallback field instead. While the
			' host has the member, the fallback is neither read nor written.
			SytavexPersonal_Host_Class_Object.Creat_ContClass = NewCreat_ContClass
			If Err.Number = 438 Then
				Err.Clear()
				_creatContClassFallback = NewCreat_ContClass
			End If
		End Set
	End Property

	Public Property SortID() As Object
		Get
			On Error Resume Next
			' SortID and the properties below follow the same pattern, each with its own fallback
			' field, which is never shared with other instances.
			SortID = SytavexPersonal_Host_Class_Object.SortID()
			If Err.Number = 438 Then
				Err.Clear()
				SortID = _sortIdFallback
			End If
		End Get
		Set(NewSortID As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.SortID = NewSortID
			If Err.Number = 438 Then
				Err.Clear()
				_sortIdFallback = NewSortID
			End If
		End Set
	End Property

	Public Property ClassID() As Object
		Get
			On Error Resume Next
			ClassID = SytavexPersonal_Host_Class_Object.ClassID()
			If Err.Number = 438 Then
				Err.Clear()
				ClassID = _classIdFallback
			End If
		End Get
		Set(NewClassID As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.ClassID = NewClassID
			If Err.Number = 438 Then
				Err.Clear()
				_classIdFallback = NewClassID
			End If
		End Set
	End Property

	Public Property Mode() As Object
		Get
			On Error Resume Next
			' Inside SytaVex_CreatFile, parameters named Mode and ModeMenu hide these properties,
			' so that method forwards the caller's values and not these.
			Mode = SytavexPersonal_Host_Class_Object.Mode()
			If Err.Number = 438 Then
				Err.Clear()
				Mode = _modeFallback
			End If
		End Get
		Set(NewMode As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.Mode = NewMode
			If Err.Number = 438 Then
				Err.Clear()
				_modeFallback = NewMode
			End If
		End Set
	End Property

	Public Property SytavexPersonal_Action() As Object
		Get
			On Error Resume Next
			' An action value set here reaches other objects only when they read it from the same
			' host.
			SytavexPersonal_Action = SytavexPersonal_Host_Class_Object.SytavexPersonal_Action()
			If Err.Number = 438 Then
				Err.Clear()
				SytavexPersonal_Action = _actionFallback
			End If
		End Get
		Set(NewSytavexPersonal_Action As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.SytavexPersonal_Action = NewSytavexPersonal_Action
			If Err.Number = 438 Then
				Err.Clear()
				_actionFallback = NewSytavexPersonal_Action
			End If
		End Set
	End Property

	Public Property Rs() As Object
		Get
			On Error Resume Next
			' Holds whatever object is assigned; nothing in these members opens or closes it.
			Rs = SytavexPersonal_Host_Class_Object.Rs()
			If Err.Number = 438 Then
				Err.Clear()
				Rs = _rsFallback
			End If
		End Get
		Set(NewRs As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.Rs = NewRs
			If Err.Number = 438 Then
				Err.Clear()
				_rsFallback = NewRs
			End If
		End Set
	End Property

	Public Property SortName() As Object
		Get
			On Error Resume Next
			SortName = SytavexPersonal_Host_Class_Object.SortName()
			If Err.Number = 438 Then
				Err.Clear()
				SortName = _sortNameFallback
			End If
		End Get
		Set(NewSortName As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.SortName = NewSortName
			If Err.Number = 438 Then
				Err.Clear()
				_sortNameFallback = NewSortName
			End If
		End Set
	End Property

	Public Property SortDirName() As Object
		Get
			On Error Resume Next
			SortDirName = SytavexPersonal_Host_Class_Object.SortDirName()
			If Err.Number = 438 Then
				Err.Clear()
				SortDirName = _sortDirNameFallback
			End If
		End Get
		Set(NewSortDirName As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.SortDirName = NewSortDirName
			If Err.Number = 438 Then
				Err.Clear()
				_sortDirNameFallback = NewSortDirName
			End If
		End Set
	End Property

	Public Property SortMode() As Object
		Get
			On Error Resume Next
			SortMode = SytavexPersonal_Host_Class_Object.SortMode()
			If Err.Number = 438 Then
				Err.Clear()
				SortMode = _sortModeFallback
			End If
		End Get
		Set(NewSortMode As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.SortMode = NewSortMode
			If Err.Number = 438 Then
				Err.Clear()
				_sortModeFallback = NewSortMode
			End If
		End Set
	End Property

	Public Property ClassName() As Object
		Get
			On Error Resume Next
			ClassName = SytavexPersonal_Host_Class_Object.ClassName()
			If Err.Number = 438 Then
				Err.Clear()
				ClassName = _classNameFallback
			End If
		End Get
		Set(NewClassName As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.ClassName = NewClassName
			If Err.Number = 438 Then
				Err.Clear()
				_classNameFallback = NewClassName
			End If
		End Set
	End Property

	Public Property ClassCreatName() As Object
		Get
			On Error Resume Next
			ClassCreatName = SytavexPersonal_Host_Class_Object.ClassCreatName()
			If Err.Number = 438 Then
				Err.Clear()
				ClassCreatName = _classCreatNameFallback
			End If
		End Get
		Set(NewClassCreatName As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.ClassCreatName = NewClassCreatName
			If Err.Number = 438 Then
				Err.Clear()
				_classCreatNameFallback = NewClassCreatName
			End If
		End Set
	End Property

	Public Property ModeMenu() As Object
		Get
			On Error Resume Next
			ModeMenu = SytavexPersonal_Host_Class_Object.ModeMenu()
			If Err.Number = 438 Then
				Err.Clear()
				ModeMenu = _modeMenuFallback
			End If
		End Get
		Set(NewModeMenu As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.ModeMenu = NewModeMenu
			If Err.Number = 438 Then
				Err.Clear()
				_modeMenuFallback = NewModeMenu
			End If
		End Set
	End Property

	Public Property conn() As Object
		Get
			On Error Resume Next
			' When the host has a conn member, this returns the connection that _Include_Conn's
			' Page_Init stored on the same host.
			conn = SytavexPersonal_Host_Class_Object.conn()
			If Err.Number = 438 Then
				Err.Clear()
				conn = _connFallback
			End If
		End Get
		Set(Newconn As Object)
			On Error Resume Next
			SytavexPersonal_Host_Class_Object.conn = Newconn
			If Err.Number = 438 Then
				Err.Clear()
				_connFallback = Newconn
			End If
		End Set
	End Property

	Public Sub SytaVex_CreatFile(ByRef Mode As Object, ByRef ModeMenu As Object, ByRef ContID As Object)
		' The forwarders below have no On Error, so a missing host method, or an error inside one,
		' reaches the caller.
		SytavexPersonal_Host_Class_Object.SytaVex_CreatFile(Mode, ModeMenu, ContID)
	End Sub

	Public Function SytaVex_ReqNum(ByRef StrName As Object) As Object
		' The result is whatever the host's method returns, with no check or conversion here.
		SytaVex_ReqNum = SytavexPersonal_Host_Class_Object.SytaVex_ReqNum(StrName)
	End Function

	Public Function SytaVex_Eck(ByRef InChar As Object) As Object
		SytaVex_Eck = SytavexPersonal_Host_Class_Object.SytaVex_Eck(InChar)
	End Function

	Public Function FsoDelFile(ByRef FileName As Object) As Object
		FsoDelFile = SytavexPersonal_Host_Class_Object.FsoDelFile(FileName)
	End Function
End Class
