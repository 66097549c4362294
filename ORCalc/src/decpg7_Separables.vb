' Declares the fields of a form that derives from MyForm: panels, group boxes, two table layouts,
' tab pages, combo boxes, labels, two sets of twelve text boxes and twelve FuelDataEntry controls
' (numbered 1 to 12 and 13 to 24), a calendar pop-up, a Next button and four private working
' fields. Each control field is Friend WithEvents, so other code in the same assembly can reach
' it, and handlers in this class can bind to its events with Handles clauses. Every field holds
' Nothing, or zero for the integers, until it is assigned, so using a control field before then
' throws.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class decpg7_Separables
    Inherits MyForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one of them moves any
    ''' Handles-bound handlers from the old control to the new one. Replace a control by assigning
    ''' to its field, or its handlers will stay on the old instance.
    ''' </summary>
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox_Comment As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox_Separable_1 to 5 begin the first set of twelve text boxes, 1 to 12; the rest of that
    ''' set is declared a few lines further down.
    ''' </summary>
    Friend WithEvents TextBox_Separable_1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_5 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' The remaining text boxes of the first set are declared in the order 11, 6, 7, 8, 9, 12, 10.
    ''' Code that walks the set should go by the number in each name rather than by declaration
    ''' order.
    ''' </summary>
    Friend WithEvents TextBox_Separable_11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_10 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' FuelDataEntry1 to 12 cover the same number range as the first text box set and are declared
    ''' in descending order.
    ''' </summary>
    Friend WithEvents FuelDataEntry10 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry12 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry11 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry9 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry8 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry7 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry6 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry5 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry4 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry3 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry2 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry1 As CustContLib.FuelDataEntry
    ''' <summary>
    ''' The tab control has five declared pages, TabPage1 to TabPage5.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' This is one of two combo boxes; the other, ComboBox2, is declared further down.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' FuelDataEntry13 begins the second FuelDataEntry set, 13 to 24. The others in that set are
    ''' declared after the labels, with 22, 24 and 23 ahead of 21 and the rest descending.
    ''' </summary>
    Friend WithEvents FuelDataEntry13 As CustContLib.FuelDataEntry
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents FuelDataEntry22 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry24 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry23 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry21 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry20 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry19 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry18 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry17 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry16 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry15 As CustContLib.FuelDataEntry
    Friend WithEvents FuelDataEntry14 As CustContLib.FuelDataEntry
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox_Separable_13 to 24 form the second set of twelve text boxes, matching the second
    ''' FuelDataEntry range. Like the first set, they are declared out of numeric order.
    ''' </summary>
    Friend WithEvents TextBox_Separable_13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_21 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Separable_20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Separable_14 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    ''' <summary>
    ''' The calendar pop-up and the Next button come from CustContLib, the same library that
    ''' supplies FuelDataEntry, rather than from System.Windows.Forms.
    ''' </summary>
    Friend WithEvents CalPopUP As CustContLib.CalendarPopUP
    Friend WithEvents Button_Next As CustContLib.StateButton

    ''' <summary>
    ''' ChkBox is declared with Dim and without WithEvents, so it is private to this class and
    ''' cannot be bound with Handles. It stays Nothing until code assigns it, and its type name is
    ''' unqualified, so it depends on an imported namespace.
    ''' </summary>
    Dim ChkBox As CheckBox

    ''' <summary>
    ''' Class-level Dim makes these integers private fields. They start at 0 for each new form
    ''' instance and keep their values between calls, so every method of the class sees the last
    ''' value written.
    ''' </summary>
    Dim MaxDiff As Integer
    Dim DQDiff As Integer
    Dim DSDiff As Integer
End Class
