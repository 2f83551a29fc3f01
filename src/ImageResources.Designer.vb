<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
Friend Module ImageResources
	
	Private resourceMan As Global.System.Resources.ResourceManager
	
	Private resourceCulture As Global.System.Globalization.CultureInfo
	
	'/<summary>
	'  Returns the cached ResourceManager instance used by this class.
	'</summary>
	Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
		If Object.ReferenceEquals(resourceMan, Nothing) Then
			Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringLookup.GetString2(-118379694), GetType(ImageResources).Assembly)
			resourceMan = temp
		End If
		Return resourceMan
	End Function
	
	Friend Function GetCulture() As Global.System.Globalization.CultureInfo
		Return resourceCulture
	End Function
	
	'/<summary>
	'  Overrides the current thread's CurrentUICulture property for all
	'  resource lookups using this strongly typed resource class.
	'</summary>
	Friend Sub SetCulture(ByVal value As Global.System.Globalization.CultureInfo)
		resourceCulture = value
	End Sub
	
	Friend Function GetBitmap01() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379725), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap02() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379716), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap03() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379736), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap04() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379756), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap05() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379768), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap06() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379526), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap07() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379542), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap08() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379555), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap09() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379578), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap10() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379596), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap11() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379613), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap12() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379617), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap13() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379917), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap14() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379927), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap15() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379938), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap16() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379982), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap17() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379990), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap18() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118380003), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap19() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379789), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap20() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379797), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap21() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379815), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap22() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379835), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap23() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379847), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap24() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379868), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap25() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379884), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap26() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379901), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap27() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379152), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap28() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379168), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap29() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379158), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap30() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379172), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap31() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379216), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap32() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379231), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap33() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379245), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap34() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379263), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap35() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379023), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap36() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379031), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap37() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379052), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap38() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379065), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap39() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379077), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap40() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379100), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap41() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379115), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap42() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379129), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap43() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379406), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap44() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379424), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap45() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379436), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap46() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379452), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap47() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379468), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap48() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379485), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap49() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379502), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap50() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379520), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap51() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379507), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap52() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379269), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap53() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379289), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap54() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379312), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap55() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379326), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap56() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379342), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap57() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379359), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap58() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118379371), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap59() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118378639), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap60() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118378625), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap61() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118378643), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap62() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118378659), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap63() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118378693), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap64() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118378716), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap65() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118378730), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap66() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118378740), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap67() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118378497), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap68() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118378514), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap69() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118378531), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap70() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118378545), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
	
	Friend Function GetBitmap71() As System.Drawing.Bitmap
		Dim obj As Object = GetResourceManager().GetObject(StringLookup.GetString2(-118378592), resourceCulture)
		Return CType(obj, System.Drawing.Bitmap)
	End Function
End Module
