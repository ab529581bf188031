Imports Microsoft.VisualBasic
Imports System.Reflection

Public Class AssemblyInfo

    Public Shared Function GetBuildDate() As String
        Dim filepath As String
        Dim d As Date
        filepath = System.Reflection.Assembly.GetExecutingAssembly().Location
        d = System.IO.File.GetLastWriteTime(filepath)
        Return CStr(d)
    End Function

    Public Shared Function GetVersionNumber() As String
        Dim info As Assembly = GetType(AssemblyInfo).Assembly
        Dim assemblyVersion() As Object = info.GetCustomAttributes(GetType(AssemblyFileVersionAttribute), False)
        Dim av As AssemblyFileVersionAttribute

        If assemblyVersion.Length > 0 Then
            av = CType(assemblyVersion(0), AssemblyFileVersionAttribute)
            Return av.Version
        Else
            Return GetAssemblyInfo()
        End If
    End Function

    Public Shared Function GetAssemblyInfo() As String
        Dim Info As Assembly = GetType(AssemblyInfo).Assembly
        Dim TempStr As String = ""

        Dim co As AssemblyCompanyAttribute
        Dim title As AssemblyTitleAttribute
        Dim copy As AssemblyCopyrightAttribute
        Dim prod As AssemblyProductAttribute
        Dim desc As AssemblyDescriptionAttribute
        Dim ver As AssemblyFileVersionAttribute

        Dim attribs() As Object = Info.GetCustomAttributes(GetType(AssemblyTitleAttribute), False)

        If attribs.Length > 0 Then
            title = CType(attribs(0), AssemblyTitleAttribute)
            TempStr = TempStr & "<br>" & title.Title.ToString

        End If

        attribs = Info.GetCustomAttributes(GetType(AssemblyDescriptionAttribute), False)

        If attribs.Length > 0 Then
            desc = CType(attribs(0), AssemblyDescriptionAttribute)
            TempStr = TempStr & "<br>" & desc.Description.ToString

        End If

        attribs = Info.GetCustomAttributes(GetType(AssemblyCompanyAttribute), False)

        If attribs.Length > 0 Then
            co = CType(attribs(0), AssemblyCompanyAttribute)
            TempStr = TempStr & "<br>" & co.Company.ToString

        End If

        attribs = Info.GetCustomAttributes(GetType(AssemblyCopyrightAttribute), False)

        If attribs.Length > 0 Then
            copy = CType(attribs(0), AssemblyCopyrightAttribute)
            TempStr = TempStr & "<br>" & copy.Copyright.ToString

        End If

        attribs = Info.GetCustomAttributes(GetType(AssemblyProductAttribute), False)

        If attribs.Length > 0 Then
            prod = CType(attribs(0), AssemblyProductAttribute)
            TempStr = TempStr & "<br>" & prod.Product.ToString

        End If

        attribs = Info.GetCustomAttributes(GetType(AssemblyFileVersionAttribute), False)

        If attribs.Length > 0 Then
            ver = CType(attribs(0), AssemblyFileVersionAttribute)
            TempStr = TempStr & "<br>" & ver.Version.ToString

        End If

        Return TempStr
    End Function

End Class
