' Exposes four properties and two methods that forward to the late-bound object in
' SytavexPersonal_Host_Class_Object through CallByName, with member names decoded from Base64 at
' run time. Each property getter and setter traps errors and checks for error 438 (object does not
' support the property or method). When the host lacks the member, the value goes to or comes from
' a private fallback field, so the property still round-trips. The two methods have no error trap,
' so any host failure reaches the caller.
Option Explicit On 
Partial Public Class _Include_SytaVex_CreatFile
	Public Property Cont_Title() As Object
		Get
			On Error Resume Next
			Cont_Title = CallByName(SytavexPersonal_Host_Class_Object, LicenseCheck.DecodeBase64Unicode(""), CallType.Get)
			' If the host lacks this member, the getter returns the fallback field instead.
			If Err.Number = 438 Then Err.Clear() : Cont_Title = _titleFallback
		End Get
		Set(ByVal value As Object)
			On Error Resume Next
			CallByName(SytavexPersonal_Host_Class_Object, LicenseCheck.DecodeBase64Unicode(""), CallType.Let, value)
			' Storing into the fallback here pairs with the getter. For example, setting
			' Cont_Title to "x" on a host without the member raises 438 in both paths, so a later
			' Get returns "x".
			If Err.Number = 438 Then Err.Clear() : _titleFallback = value
		End Set
	End Property
	Public Property Curpage() As Object
		Get
			On Error Resume Next
			Curpage = CallByName(SytavexPersonal_Host_Class_Object, LicenseCheck.DecodeBase64Unicode(""), CallType.Get)
			If Err.Number = 438 Then Err.Clear() : Curpage = _pageFallback
		End Get
		Set(ByVal value As Object)
			On Error Resume Next
			CallByName(SytavexPersonal_Host_Class_Object, LicenseCheck.DecodeBase64Unicode(""), CallType.Let, value)
			If Err.Number = 438 Then Err.Clear() : _pageFallback = value
		End Set
	End Property
	Public Property Sort_Name() As Object
		Get
			On Error Resume Next
			Sort_Name = CallByName(SytavexPersonal_Host_Class_Object, LicenseCheck.DecodeBase64Unicode("UwBvAHIAdABfAE4AYQBtAGUA"), CallType.Get)
			If Err.Number = 438 Then Err.Clear() : Sort_Name = _sortNameFallback
		End Get
		Set(ByVal value As Object)
			On Error Resume Next
			CallByName(SytavexPersonal_Host_Class_Object, LicenseCheck.DecodeBase64Unicode("UwBvAHIAdABfAE4AYQBtAGUA"), CallType.Let, value)
			If Err.Number = 438 Then Err.Clear() : _sortNameFallback = value
		End Set
	End Property
	Public Property Class_ID() As Object
		Get
			On Error Resume Next
			Class_ID = CallByName(SytavexPersonal_Host_Class_Object, LicenseCheck.DecodeBase64Unicode("QwBsAGEAcwBzAF8ASQBEAA=="), CallType.Get)
			If Err.Number = 438 Then Err.Clear() : Class_ID = _classIdFallback
		End Get
		Set(ByVal value As Object)
			On Error Resume Next
			CallByName(SytavexPersonal_Host_Class_Object, LicenseCheck.DecodeBase64Unicode("QwBsAGEAcwBzAF8ASQBEAA=="), CallType.Let, value)
			If Err.Number = 438 Then Err.Clear() : _classIdFallback = value
		End Set
	End Property
	Public Sub SytaVex_CreatHtml(ByRef CreatFile,ByRef CreatTemp)
        ' CreatFile and CreatTemp go to the host ByRef, so the host can change the caller's
        ' variables.
        CallByName(SytavexPersonal_Host_Class_Object, LicenseCheck.DecodeBase64Unicode("UQBpAGEAbgBCAG8AXwBDAHIAZQBhAHQASAB0AG0AbAA="), CallType.Method, CreatFile, CreatTemp)
	End Sub
	Public Function SytaVex_Tmpdata(ByRef SytaVex_Path)
        ' CallType.Get with an argument reads a parameterised host property keyed by SytaVex_Path.
        SytaVex_Tmpdata = CallByName(SytavexPersonal_Host_Class_Object, LicenseCheck.DecodeBase64Unicode("UQBpAGEAbgBCAG8AXwBUAG0AcABkAGEAdABhAA=="), CallType.Get, SytaVex_Path)
	End Function
End Class
