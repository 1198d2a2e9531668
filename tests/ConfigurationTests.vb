''' <summary>
''' Tests barcode_Kids_configurations along the paths Program uses: the values a new instance starts
''' with, a BinaryFormatter round trip through memory, and editing by name through TypeDescriptor
''' with invariant-string converters. Each test builds its own instance, so the tests share no state
''' and can run in any order.
''' </summary>
Public Class ConfigurationTests

    <Fact>
    Public Sub NewConfigurationPrintsOneCopyAndLeavesTheRestUnset()
        Dim config As New barcode_Kids_configurations()
        Assert.Equal(1, config.Qty)
        Assert.Equal({0, 0, 0, 0}, {config.Barcode_Type, config.Narrow_Width, config.Wide_Width, config.Barcode_Height})
        Assert.Equal(0, CInt(config.Line1_Font))
        ' The default font value 0 matches no Barcode_Font member, so a new configuration's
        ' Line1_Font is not a named font.
        Assert.False([Enum].IsDefined(GetType(Barcode_Font), config.Line1_Font))
    End Sub

    <Fact>
    Public Sub BinarySerializationKeepsEverySection()
        Dim config As New barcode_Kids_configurations With {
            .Printer_Name = "Label printer", .Qty = 4,
            .Print_Barcode = True, .Barcode = "12345", .Barcode_location = New Point(5, 6), .Barcode_Type = 2,
            .Narrow_Width = 3, .Wide_Width = 7, .Barcode_Height = 80, .Display_Barcode_Text = True,
            .BarcodeRotation = Rotation.ROTATE_180_DEGREES,
            .Print_Line1 = True, .Line1_Text = "one", .Line1_location = New Point(1, 1),
            .Line1_Font = Barcode_Font.SMALLEST, .Line1_Rotation = Rotation.ROTATE_90_DEGREES,
            .Print_Line2 = True, .Line2_Text = "two", .Line2_location = New Point(2, 2),
            .Line2_Font = Barcode_Font.SMALL, .Line2_Rotation = Rotation.ROTATE_180_DEGREES,
            .Print_Line3 = True, .Line3_Text = "three", .Line3_location = New Point(3, 3),
            .Line3_Font = Barcode_Font.NORMAL, .Line3_Rotation = Rotation.ROTATE_270_DEGREES,
            .Print_Line4 = True, .Line4_Text = "four", .Line4_location = New Point(4, 4),
            .Line4_Font = Barcode_Font.LARGEST, .Line4_Rotation = Rotation.ROTATE_270_DEGREES}
        Dim formatter As New BinaryFormatter()
        Dim copy As barcode_Kids_configurations
        Using stream As New MemoryStream()
            formatter.Serialize(stream, config)
            ' Serialize leaves the position at the end, so the stream is rewound before
            ' Deserialize reads it.
            stream.Position = 0
            copy = formatter.Deserialize(stream)
        End Using
        ' Reflection compares every public property, so each setting on the type is checked
        ' without being listed here.
        For Each setting In GetType(barcode_Kids_configurations).GetProperties()
            Assert.Equal(setting.GetValue(config), setting.GetValue(copy))
        Next
        ' This expects ROTATE_270_DEGREES to hold 3, since 3 × 90 = 270.
        Assert.Equal(270, CInt(copy.Line3_Rotation) * 90)
    End Sub

    <Fact>
    Public Sub ComponentModelEditsSettingsBySection()
        Dim config As New barcode_Kids_configurations()
        Dim settings = TypeDescriptor.GetProperties(config)
        ' Each entry is Category:PropertyName, so splitting on ':' gives the expected category and
        ' the property to look up.
        For Each section In {"Barcode:Barcode_location", "Barcode Dimension:Wide_Width", "Line1:Line1_Font",
                             "Line2:Line2_Text", "Line3:Line3_Rotation", "Line4:Line4_location"}
            Dim setting = settings(section.Split(":"c)(1))
            Assert.Equal(section.Split(":"c)(0), setting.Category)
            Assert.True(setting.Attributes.Contains(BindableAttribute.Yes))
        Next
        Dim location = settings("Line4_location")
        ' The Point converter reads "10, 20" as X = 10 and Y = 20, the same text form Program
        ' takes on its command line.
        location.SetValue(config, location.Converter.ConvertFromInvariantString("10, 20"))
        Assert.Equal(New Point(10, 20), config.Line4_location)
    End Sub

End Class
