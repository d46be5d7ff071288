''' <summary>
''' Makes Mono serve the site as a precompiled one: for each class of namespace ASP in the site's
''' bin/TordevikWeb.dll, writes bin/NAME.compiled for the virtual path that its constructor sets as
''' AppRelativeVirtualPath. The start runs the server with MONO_IOMAP=all, under which Mono matches
''' these paths without regard to case (a master page that pages name as blank.Master and
''' blank.master has one file; a second one for the other spelling stops the site).
''' Usage: Precompile.exe SITE_FOLDER
''' </summary>
Module Precompile

    Sub Main(args() As String)
        Dim bin = Path.Combine(args(0), "bin")
        Dim count = 0
        For Each t In Assembly.LoadFrom(Path.Combine(bin, "TordevikWeb.dll")).GetTypes().Where(Function(x) x.Namespace = "ASP")
            Dim page = VirtualPath(t)
            If page Is Nothing Then Continue For
            File.WriteAllText(Path.Combine(bin, page.Substring(1).Replace("/", "_") & ".compiled"),
                "<?xml version=""1.0"" encoding=""utf-8""?>" & vbLf &
                "<preserve resultType=""3"" virtualPath=""" & page & """ hash=""fffffff"" filehash="""" flags=""110000"" assembly=""TordevikWeb"" type=""" & t.FullName & """>" & vbLf &
                "  <filedeps><filedep name=""" & page & """ /></filedeps>" & vbLf & "</preserve>" & vbLf)
            count += 1
        Next
        Console.WriteLine("{0} .compiled files", count)
    End Sub

    ''' <summary>The path ("/admin/...") that the class's constructor passes to AppRelativeVirtualPath
    ''' ("ldstr "~/admin/..."; call set_AppRelativeVirtualPath" in its IL), or Nothing.</summary>
    Function VirtualPath(t As Type) As String
        For Each c In t.GetConstructors(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            Dim il = c.GetMethodBody().GetILAsByteArray()
            For i = 0 To il.Length - 10
                If il(i) = Emit.OpCodes.Ldstr.Value AndAlso il(i + 4) = &H70 AndAlso (il(i + 5) = Emit.OpCodes.Call.Value OrElse il(i + 5) = Emit.OpCodes.Callvirt.Value) AndAlso
                   t.Module.ResolveMethod(BitConverter.ToInt32(il, i + 6)).Name = "set_AppRelativeVirtualPath" Then
                    Return t.Module.ResolveString(BitConverter.ToInt32(il, i + 1)).Substring(1)
                End If
            Next
        Next
        Return Nothing
    End Function

End Module
