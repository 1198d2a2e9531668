' Keeps a label's settings in FILE: reads them, sets each Name=Value given, saves them and lists them all.
Module Program

    Function Main(args As String()) As Integer
        ' The first argument must be the settings file; each later argument is a Name=Value pair.
        Dim fileName = args(0)
        Dim formatter As New BinaryFormatter()
        Dim config As New barcode_Kids_configurations()
        If File.Exists(fileName) Then
            Using stream = File.OpenRead(fileName)
                config = formatter.Deserialize(stream)
            End Using
        End If
        Dim settings = TypeDescriptor.GetProperties(config)
        For Each pair In args.Skip(1)
            ' The name is the text before the first '=', and the value taken below is everything
            ' after it, so "Line1_Text=a=b" sets Line1_Text to "a=b".
            Dim name = pair.Split("="c)(0)
            Dim setting = settings(name)
            If setting Is Nothing Then
                Console.Error.WriteLine("No setting is named " & name)
                ' Returning here skips the save, so an unknown name leaves the file unchanged.
                Return 1
            End If
            setting.SetValue(config, setting.Converter.ConvertFromInvariantString(pair.Substring(name.Length + 1)))
        Next
        Using stream = File.Create(fileName)
            formatter.Serialize(stream, config)
        End Using
        ' The listing comes after the save, so it shows what the file now holds.
        For Each setting As PropertyDescriptor In settings
            Console.WriteLine($"{setting.Category}: {setting.Name} = {setting.GetValue(config)}")
        Next
        Return 0
    End Function

End Module
