Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  Một lớp tài nguyên chuỗi cách ly được kiểu dữ liệu, dùng để tra cứu văn bản đã bản địa hóa,v.v.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

    End Module
End Namespace
