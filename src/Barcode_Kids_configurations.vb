' Holds the settings for one barcode label print job: the printer and copy count, one barcode with
' its position, bar dimensions and rotation, and four optional text lines, each with a print flag,
' text, position, font size and rotation. Other code reads these values. Category groups the
' properties in a property grid, and Serializable lets the object, including auto-property backing
' fields, be saved and restored.
Imports System.ComponentModel
Imports System.Drawing

<Serializable()>
Public Class barcode_Kids_configurations

    ''' <summary>
    ''' Each value is a count of quarter turns, so ROTATE_270_DEGREES = 3 means 3 × 90 degrees.
    ''' </summary>
    Public Enum Rotation

        NO_ROTATION = 0
        ROTATE_90_DEGREES = 1
        ROTATE_180_DEGREES = 2
        ROTATE_270_DEGREES = 3

    End Enum


    ''' <summary>
    ''' Values rise with size, from SMALLEST = 1 to LARGEST = 5; an unset font property holds 0,
    ''' which matches no member.
    ''' </summary>
    Public Enum Barcode_Font

        LARGEST = 5
        LARGE = 4
        NORMAL = 3
        SMALL = 2
        SMALLEST = 1

    End Enum

    ' General Section
    Public Property Printer_Name As String
    ''' <summary>
    ''' Defaults to one copy; Printer_Name and Qty have no Category, so a property grid lists them
    ''' under Misc.
    ''' </summary>
    Public Property Qty As Integer = 1


    ' Barcode  Section
    <Bindable(True), Category("Barcode")>
    Public Property Print_Barcode As Boolean
    <Bindable(True), Category("Barcode")>
    Public Property Barcode As String
    <Bindable(True), Category("Barcode")>
    Public Property Barcode_location As Point
    ''' <summary>
    ''' These bar settings are plain integers with no range checks, so zero or negative values are
    ''' stored as given.
    ''' </summary>
    <Bindable(True), Category("Barcode Dimension")>
    Public Property Barcode_Type As Integer
    <Bindable(True), Category("Barcode Dimension")>
    Public Property Narrow_Width As Integer
    <Bindable(True), Category("Barcode Dimension")>
    Public Property Wide_Width As Integer
    <Bindable(True), Category("Barcode Dimension")>
    Public Property Barcode_Height As Integer
    <Bindable(True), Category("Barcode Dimension")>
    Public Property Display_Barcode_Text As Boolean
    <Bindable(True), Category("Barcode")>
    Public Property BarcodeRotation As Rotation


    'Line1 Section
    <Bindable(True), Category("Line1")>
    Public Property Print_Line1 As Boolean
    <Bindable(True), Category("Line1")>
    Public Property Line1_Text As String
    <Bindable(True), Category("Line1")>
    Public Property Line1_location As Point
    <Bindable(True), Category("Line1")>
    Public Property Line1_Font As Barcode_Font
    <Bindable(True), Category("Line1")>
    Public Property Line1_Rotation As Rotation

    'Line2 Section
    <Bindable(True), Category("Line2")>
    Public Property Print_Line2 As Boolean
    <Bindable(True), Category("Line2")>
    Public Property Line2_Text As String
    <Bindable(True), Category("Line2")>
    Public Property Line2_location As Point
    <Bindable(True), Category("Line2")>
    Public Property Line2_Font As Barcode_Font
    <Bindable(True), Category("Line2")>
    Public Property Line2_Rotation As Rotation

    'Line3 Section
    <Bindable(True), Category("Line3")>
    Public Property Print_Line3 As Boolean
    <Bindable(True), Category("Line3")>
    Public Property Line3_Text As String
    <Bindable(True), Category("Line3")>
    Public Property Line3_location As Point
    <Bindable(True), Category("Line3")>
    Public Property Line3_Font As Barcode_Font
    <Bindable(True), Category("Line3")>
    Public Property Line3_Rotation As Rotation

    'Line4 Section
    <Bindable(True), Category("Line4")>
    Public Property Print_Line4 As Boolean
    <Bindable(True), Category("Line4")>
    Public Property Line4_Text As String
    <Bindable(True), Category("Line4")>
    Public Property Line4_location As Point

    <Bindable(True), Category("Line4")>
    Public Property Line4_Font As Barcode_Font

    <Bindable(True), Category("Line4")>
    Public Property Line4_Rotation As Rotation

End Class
