Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text

''' <summary>
''' The settings-file layer: a procedure's field values (PanelObjType.ValueArray of fields 1 to
''' NumFields) are written to and read from a text file, pushed into the controls of a PanelFrm,
''' and reset to their defaults. Also the trial lock, the range defaults and the text checks of the
''' input screens.
''' </summary>
Partial Module PanelLayoutHelper

    ' The file starts with a header line and the procedure id; then one line per field: the field
    ' number, the number of values and the values, separated by tabs and escaped.
    Private Const SettingsHeader As String = "PanelSettings"
    Private Const SettingsVersion As Integer = 1

    ''' <summary>Folder of the default settings files (mode 1 of WriteProcSettingsFile).</summary>
    Friend Function SettingsFolder() As String
        Return Application.LocalUserAppDataPath
    End Function

    ''' <summary>A value made safe for one tab-separated field of a settings line.</summary>
    Private Function EscapeValue(ByVal value As Object) As String
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
        Dim text As String = Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)
        Return text.Replace("\", "\\").Replace(vbTab, "\t").Replace(vbCr, "\r").Replace(vbLf, "\n")
    End Function

    ''' <summary>Reverses EscapeValue.</summary>
    Private Function UnescapeValue(ByVal text As String) As String
        Dim result As New StringBuilder(text.Length)
        Dim index As Integer = 0
        Do While index < text.Length
            Dim c As Char = text(index)
            If c = "\"c AndAlso index + 1 < text.Length Then
                index += 1
                Select Case text(index)
                    Case "t"c : result.Append(vbTab)
                    Case "r"c : result.Append(vbCr)
                    Case "n"c : result.Append(vbLf)
                    Case Else : result.Append(text(index))
                End Select
            Else
                result.Append(c)
            End If
            index += 1
        Loop
        Return result.ToString()
    End Function

    ''' <summary>
    ''' Writes the values of fields 1 to numFields to fileName. Returns False when the file cannot be
    ''' written; the fields are not changed either way.
    ''' </summary>
    Friend Function WriteSettings(ByVal fileName As String, ByVal numFields As Integer, ByVal procId As Integer, ByRef fields() As PassStructures.PanelObjType) As Boolean
        Try
            Dim folder As String = Path.GetDirectoryName(fileName)
            If Not String.IsNullOrEmpty(folder) AndAlso Not Directory.Exists(folder) Then
                Directory.CreateDirectory(folder)
            End If
            Using writer As New StreamWriter(fileName, False, Encoding.UTF8)
                writer.WriteLine(SettingsHeader & vbTab & SettingsVersion & vbTab & procId & vbTab & numFields)
                If fields IsNot Nothing Then
                    For index As Integer = 1 To Math.Min(numFields, fields.GetUpperBound(0))
                        Dim values() As Object = fields(index).ValueArray
                        Dim count As Integer = If(values Is Nothing, 0, values.Length)
                        Dim line As New StringBuilder()
                        line.Append(index).Append(vbTab).Append(count)
                        For v As Integer = 0 To count - 1
                            line.Append(vbTab).Append(EscapeValue(values(v)))
                        Next
                        writer.WriteLine(line.ToString())
                    Next
                End If
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads fileName into the values of fields 1 to numFields. A file of another procedure, a
    ''' missing file or a file that is not a settings file changes nothing and gives False. Values
    ''' come back as strings; fields the file does not list keep their values.
    ''' </summary>
    Friend Function ReadSettings(ByVal fileName As String, ByVal numFields As Integer, ByVal procId As Integer, ByRef fields() As PassStructures.PanelObjType) As Boolean
        If String.IsNullOrEmpty(fileName) OrElse Not File.Exists(fileName) OrElse fields Is Nothing Then Return False
        Try
            Dim lines() As String = File.ReadAllLines(fileName, Encoding.UTF8)
            If lines.Length = 0 Then Return False
            Dim head() As String = lines(0).Split(vbTab(0))
            If head.Length < 4 OrElse head(0) <> SettingsHeader Then Return False
            If CInt(head(2)) <> procId Then Return False
            For n As Integer = 1 To lines.Length - 1
                Dim parts() As String = lines(n).Split(vbTab(0))
                If parts.Length < 2 Then Continue For
                Dim index As Integer = CInt(parts(0))
                Dim count As Integer = CInt(parts(1))
                If index < 1 OrElse index > numFields OrElse index > fields.GetUpperBound(0) Then Continue For
                Dim values(Math.Max(count, 1) - 1) As Object
                For v As Integer = 0 To count - 1
                    values(v) = If(v + 2 < parts.Length, UnescapeValue(parts(v + 2)), "")
                Next
                If count = 0 Then values(0) = ""
                fields(index).ValueArray = values
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>The procedure id a settings file was written for; 0 for a file that is not one.</summary>
    Friend Function SettingsProcId(ByVal fileName As String) As Integer
        If Not File.Exists(fileName) Then Return 0
        Dim head() As String = File.ReadAllLines(fileName, Encoding.UTF8).DefaultIfEmpty("").First().Split(vbTab(0))
        If head.Length < 4 OrElse head(0) <> SettingsHeader OrElse Not IsNumeric(head(2)) Then Return 0
        Return CInt(head(2))
    End Function

    ''' <summary>
    ''' Saves a procedure's settings. Mode 1 writes the procedure's default file (fileName, e.g.
    ''' "\DefaultPSFile", plus the procedure id, in SettingsFolder); mode 0 and every other mode
    ''' write fileName as given (the temp file in the output folder). Errors are swallowed, as the
    ''' callers expect.
    ''' </summary>
    Public Sub WriteProcSettingsFile(ByVal prodType As Integer, ByVal mode As Integer, ByVal fileName As String, ByVal numFields As Integer, ByRef fields() As PassStructures.PanelObjType, ByVal procId As Integer)
        Dim target As String = fileName
        If mode = 1 Then
            target = SettingsFolder() & fileName & Trim(Str(procId))
        End If
        WriteSettings(target, numFields, procId, fields)
    End Sub

    ''' <summary>Writes the procedure file (the values of the fields) to fileName.</summary>
    Public Sub WriteProcFile(ByVal fileName As String, ByVal numFields As Integer, ByVal procId As Integer, ByRef fields() As PassStructures.PanelObjType)
        WriteSettings(fileName, numFields, procId, fields)
    End Sub

    ''' <summary>
    ''' Saves the settings to fileName for a macro (mode 2) or an auto-save (mode 3). status comes
    ''' back 0 when the file was written and 1 when it was not.
    ''' </summary>
    Public Sub SaveSettingsFile(ByRef status As Integer, ByVal mode As Integer, ByVal fileName As String, ByVal numFields As Integer, ByRef fields() As PassStructures.PanelObjType, ByVal procId As Integer)
        If String.IsNullOrEmpty(Trim(fileName)) Then
            status = 1
            Return
        End If
        status = If(WriteSettings(fileName, numFields, procId, fields), 0, 1)
    End Sub

    ''' <summary>Loads the settings file fileName into the fields' values.</summary>
    Public Sub LoadSettingsFile(ByVal fileName As String, ByVal numFields As Integer, ByVal procId As Integer, ByRef fields() As PassStructures.PanelObjType)
        ReadSettings(fileName, numFields, procId, fields)
    End Sub

    ''' <summary>Text of the first value of a field, or "" when it has none.</summary>
    Private Function FirstValue(ByRef field As PassStructures.PanelObjType) As String
        If field.ValueArray Is Nothing OrElse field.ValueArray.Length = 0 OrElse field.ValueArray(0) Is Nothing Then Return ""
        Return Convert.ToString(field.ValueArray(0), Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>True for the texts a check or option box reads as ticked.</summary>
    Private Function IsTicked(ByVal text As String) As Boolean
        Dim number As Double
        If Double.TryParse(text, Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, number) Then Return number <> 0
        Return String.Equals(text, "True", StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>The control at index of a control array, or Nothing.</summary>
    Private Function ControlAt(Of T As Control)(ByVal controls() As T, ByVal index As Integer) As T
        If controls Is Nothing OrElse index < 0 OrElse index > controls.GetUpperBound(0) Then Return Nothing
        Return controls(index)
    End Function

    ''' <summary>
    ''' Pushes the first value of fields 1 to numFields into the field controls of form: text boxes
    ''' and lists get the text, check and option boxes are ticked for a non-zero value.
    ''' </summary>
    Public Sub ShowFieldValues(ByRef fields() As PassStructures.PanelObjType, ByVal numFields As Integer, ByVal form As PanelFrm)
        If fields Is Nothing OrElse form Is Nothing Then Return
        For index As Integer = 1 To Math.Min(numFields, fields.GetUpperBound(0))
            Dim value As String = FirstValue(fields(index))
            Dim box As Control = ControlAt(form.Textbox1, index)
            If box IsNot Nothing Then box.Text = value
            Dim list As Control = ControlAt(form.Combobox1, index)
            If list IsNot Nothing Then list.Text = value
            Dim check As CheckBox = ControlAt(form.Checkbox1, index)
            If check IsNot Nothing Then check.Checked = IsTicked(value)
            Dim radio As RadioButton = ControlAt(form.RadioButton1, index)
            If radio IsNot Nothing Then radio.Checked = IsTicked(value)
        Next
    End Sub

    ''' <summary>
    ''' Sets each field's controls from its record: the values as ShowFieldValues does, and the enabled state
    ''' from Disabled. The trial lock of locked fields stays on.
    ''' </summary>
    Public Sub BuildFieldControls(ByRef fields() As PassStructures.PanelObjType, ByVal numFields As Integer, ByVal form As PanelFrm)
        ShowFieldValues(fields, numFields, form)
        If fields Is Nothing OrElse form Is Nothing Then Return
        For index As Integer = 1 To Math.Min(numFields, fields.GetUpperBound(0))
            If fields(index).TrialDisable Then
                ApplyTrialLock(index, fields(index), form)
            ElseIf fields(index).Disabled = 1 Then
                SetFieldEnabled(index, form, False)
            End If
        Next
    End Sub

    ''' <summary>Index of the field that holds the spreadsheet text, or -1.</summary>
    Private Function SheetFieldIndex(ByRef fields() As PassStructures.PanelObjType, ByVal numFields As Integer) As Integer
        If fields Is Nothing Then Return -1
        For index As Integer = 1 To Math.Min(numFields, fields.GetUpperBound(0))
            If fields(index).Type = KindTable Then Return index
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Copies the spreadsheet's contents as text into the first value of the procedure's table
    ''' field, so they are saved with the other values. Without a sheet form or a table field
    ''' nothing changes.
    ''' </summary>
    Public Sub SyncSpreadsheetData(ByRef fields() As PassStructures.PanelObjType, ByVal numFields As Integer, ByVal sheetForm As SpreadsheetFrm, ByVal procId As Integer)
        If sheetForm Is Nothing OrElse sheetForm.IsDisposed Then Return
        Dim index As Integer = SheetFieldIndex(fields, numFields)
        If index < 0 Then Return
        If fields(index).ValueArray Is Nothing OrElse fields(index).ValueArray.Length = 0 Then ReDim fields(index).ValueArray(0)
        fields(index).ValueArray(0) = SpreadsheetNative.BuildExportText(sheetForm._sheetData)
    End Sub

    ''' <summary>
    ''' Resets fields 1 to numFields to the empty value every row starts with (DecodeItem); the
    ''' DataArray numbers are the row's definition, not a value. The table field keeps the
    ''' spreadsheet's current contents.
    ''' </summary>
    Public Sub ResetFieldValues(ByRef fields() As PassStructures.PanelObjType, ByVal numFields As Integer, ByVal sheetForm As SpreadsheetFrm, ByVal procId As Integer)
        If fields Is Nothing Then Return
        For index As Integer = 1 To Math.Min(numFields, fields.GetUpperBound(0))
            If fields(index).Type = KindTable Then Continue For
            fields(index).ValueArray = New Object() {""}
        Next
        SyncSpreadsheetData(fields, numFields, sheetForm, procId)
    End Sub

    ''' <summary>Enables or disables every control of field index on form.</summary>
    Private Sub SetFieldEnabled(ByVal index As Integer, ByVal form As PanelFrm, ByVal enabled As Boolean)
        Dim controls() As Control = {ControlAt(form.Textbox1, index), ControlAt(form.Combobox1, index), ControlAt(form.Checkbox1, index), ControlAt(form.RadioButton1, index)}
        For Each item As Control In controls
            If item IsNot Nothing Then item.Enabled = enabled
        Next
    End Sub

    ''' <summary>
    ''' The trial lock: the field's controls are disabled and the record is marked Disabled, so the
    ''' restricted edition cannot change the value. It is never lifted here.
    ''' </summary>
    Public Sub ApplyTrialLock(ByVal index As Integer, ByRef item As PassStructures.PanelObjType, ByVal form As PanelFrm)
        item.Disabled = 1
        item.TrialDisable = True
        If form IsNot Nothing Then SetFieldEnabled(index, form, False)
    End Sub

    ''' <summary>
    ''' Before a restricted run: a trial-locked field gets its default back, and a numeric value
    ''' outside the field's range (RangeMin..RangeMax, when the range is set) is pulled to the
    ''' nearest bound.
    ''' </summary>
    Public Sub SetRangeDefaults(ByRef field As PassStructures.PanelObjType, ByVal method As Enums.EstimateMethod)
        If field.TrialDisable Then
            Dim defaultValue As Object = ""
            If field.DataArray IsNot Nothing AndAlso field.DataArray.Length > 0 AndAlso field.DataArray(0) IsNot Nothing Then defaultValue = field.DataArray(0)
            field.ValueArray = New Object() {defaultValue}
            Return
        End If
        If field.RangeMax <= field.RangeMin OrElse field.ValueArray Is Nothing Then Return
        For v As Integer = 0 To field.ValueArray.Length - 1
            Dim number As Double
            If field.ValueArray(v) Is Nothing Then Continue For
            If Double.TryParse(Convert.ToString(field.ValueArray(v), Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, number) Then
                If number < field.RangeMin Then field.ValueArray(v) = field.RangeMin
                If number > field.RangeMax Then field.ValueArray(v) = field.RangeMax
            End If
        Next
    End Sub

    ''' <summary>
    ''' Colour of a field label: 0 is the normal text colour, any other number an OLE colour.
    ''' </summary>
    Public Function GetPanelColor(ByVal colorCode As Integer) As Color
        If colorCode = 0 Then Return SystemColors.ControlText
        Return ColorTranslator.FromOle(colorCode)
    End Function

    ''' <summary>
    ''' Marks the text of box red when it is not a number within the entry's range (for an entry
    ''' with a range), and in the normal colour otherwise.
    ''' </summary>
    Public Sub ValidateTextBox(ByVal box As TextBox, ByRef entry As PassStructures.PanelObjType, ByVal listIndex As Integer, ByVal extraText As String)
        If box Is Nothing Then Return
        Dim valid As Boolean = True
        If entry.RangeMax > entry.RangeMin Then
            For Each part As String In box.Text.Split(New Char() {" "c, ","c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim number As Double
                If Not Double.TryParse(part, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, number) OrElse number < entry.RangeMin OrElse number > entry.RangeMax Then
                    valid = False
                    Exit For
                End If
            Next
        End If
        box.ForeColor = If(valid, SystemColors.WindowText, Color.Red)
    End Sub

    ''' <summary>
    ''' text made safe as part of a file name: characters a file name cannot hold are left out and
    ''' the blanks around it removed. Nothing gives "".
    ''' </summary>
    Public Function CleanText(ByVal text As String) As String
        If text Is Nothing Then Return ""
        ' The Windows set, so a name made here is valid on every system the files travel to.
        Dim invalid As String = "\/:*?""<>|"
        Dim result As New StringBuilder(text.Length)
        For Each c As Char In text
            If invalid.IndexOf(c) < 0 AndAlso Not Char.IsControl(c) Then result.Append(c)
        Next
        Return result.ToString().Trim()
    End Function

End Module
