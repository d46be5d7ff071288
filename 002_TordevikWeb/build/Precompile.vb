''' <summary>
''' Makes Mono serve the site as a precompiled one: for each class of namespace ASP in the site's
''' bin/TordevikWeb.dll, writes bin/NAME.compiled for the virtual path that its constructor sets as
''' AppRelativeVirtualPath, and one more for each other spelling under which pages name it as their
''' master page (Mono matches virtual paths case-sensitively). Usage: Precompile.exe SITE_FOLDER
''' </summary>
Module Precompile

    Sub Main(args() As String)
        Dim bin = Path.Combine(args(0), "bin")
        Dim types = Assembly.LoadFrom(Path.Combine(bin, "TordevikWeb.dll")).GetTypes().Where(Function(t) t.Namespace = "ASP")
        Dim paths As New Dictionary(Of String, Type)
        Dim masters As New List(Of String)
        For Each t In types
            Dim own = Assigned(t, "set_AppRelativeVirtualPath").FirstOrDefault()
            If own Is Nothing Then Continue For
            Dim page = own.Substring(1)
            paths(page) = t
            masters.AddRange(Assigned(t, "set_MasterPageFile").Select(Function(m) New Uri(New Uri("http://site" & page), m.Replace("~/", "/")).AbsolutePath))
        Next
        For Each master In masters.Distinct().Where(Function(m) Not paths.ContainsKey(m)).ToList()
            Dim other = paths.Keys.FirstOrDefault(Function(p) String.Equals(p, master, StringComparison.OrdinalIgnoreCase))
            If other IsNot Nothing Then paths(master) = paths(other)
        Next
        For Each pair In paths
            File.WriteAllText(Path.Combine(bin, pair.Key.Substring(1).Replace("/", "_") & ".compiled"),
                "<?xml version=""1.0"" encoding=""utf-8""?>" & vbLf &
                "<preserve resultType=""3"" virtualPath=""" & pair.Key & """ hash=""fffffff"" filehash="""" flags=""110000"" assembly=""TordevikWeb"" type=""" & pair.Value.FullName & """>" & vbLf &
                "  <filedeps><filedep name=""" & pair.Key & """ /></filedeps>" & vbLf & "</preserve>" & vbLf)
        Next
        Console.WriteLine("{0} .compiled files for {1} classes", paths.Count, paths.Values.Distinct().Count())
    End Sub

    ''' <summary>The strings that the class's own code passes straight to the setter named (IL "ldstr; call setter").</summary>
    Function Assigned(t As Type, setter As String) As List(Of String)
        Dim found As New List(Of String)
        Dim flags = BindingFlags.DeclaredOnly Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic
        For Each m As MethodBase In t.GetConstructors(flags).Cast(Of MethodBase)().Concat(t.GetMethods(flags))
            Dim il = m.GetMethodBody()?.GetILAsByteArray()
            If il Is Nothing Then Continue For
            For i = 0 To il.Length - 10
                If il(i) = &H72 AndAlso il(i + 4) = &H70 AndAlso (il(i + 5) = &H28 OrElse il(i + 5) = &H6F) AndAlso
                   t.Module.ResolveMethod(BitConverter.ToInt32(il, i + 6)).Name = setter Then
                    found.Add(t.Module.ResolveString(BitConverter.ToInt32(il, i + 1)))
                End If
            Next
        Next
        Return found
    End Function

End Module
