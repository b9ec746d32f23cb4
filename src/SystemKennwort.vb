' Holds program settings for a PropertyGrid and stores them as key/value rows in the tblConfig
' table. It also provides grid editors and a date picker that can show no date. mhSettings exposes
' a document path and a password with its confirmation. SaveSettings first validates the password
' pair through checkPasswort, then writes each public property under its own name through
' saveData2DB, encrypting the two password properties, and finally calls loadSettings so the
' object holds what the table now contains. MHDatePicker keeps its own Value, uses
' DateTime.MinValue to mean no date, and shows that as a blank custom format.
Imports System.Reflection
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.ComponentModel.Design
Imports System.Windows.Forms
Imports System.Windows.Forms.Design
Imports System.Windows.Forms.PropertyGrid
Imports System.Runtime.InteropServices


Public Class mhSettings
    ''' <summary>
    ''' Holds the last validation message from checkPasswort; empty means the passwords passed.
    ''' Because it is a field and not a property, the reflection loops never see it, so it is never
    ''' written to the table.
    ''' </summary>
    Public sCheckPasswort As String = ""

#Region "Allgemein"
    Private _sDocPath As String = ""

    ''' <summary>
    ''' The grid shows this under "Allgemein" with a folder browser as its editor; the value is
    ''' stored under the key DocPath and read back by loadSettings.
    ''' </summary>
    <Category("Allgemein")> _
    <DisplayName("Dokumentenpfad")> _
    <Description("Pfad für Dokumente. Gilt für Hardware, Software, Projekte usw...")> _
    <Editor(GetType(System.Windows.Forms.Design.FolderNameEditor), GetType(System.Drawing.Design.UITypeEditor))> _
    Public Property DocPath() As String
        Get
            Return _sDocPath
        End Get
        Set(ByVal Value As String)
            _sDocPath = Value
        End Set
    End Property

#End Region

#Region "Kennwortschutz"
    Private _sPass As String = ""
    Private _sPass1 As String = ""

    ''' <summary>
    ''' PasswordPropertyText masks the value in the grid. The property name is the table key and is
    ''' matched by name in SaveSettings and checkPasswort, so renaming it changes which row is used
    ''' and stops it being encrypted.
    ''' </summary>
    <DisplayName("Kennwort")> _
    <Description("Kennwort")> _
    <PasswordPropertyText(True)> _
    <Category("Systemkennwort")> _
    Public Property syspass() As String
        Get
            Return _sPass
        End Get
        Set(ByVal Value As String)
            _sPass = Value
        End Set
    End Property

    ''' <summary>
    ''' This is the confirmation entry; it is encrypted and stored like syspass under its own key,
    ''' and checkPasswort requires it to equal syspass.
    ''' </summary>
    <DisplayName("Kennwort bestätigen")> _
    <Description("Kennwort  bestätigen.")> _
    <PasswordPropertyText(True)> _
    <Category("Systemkennwort")> _
    Public Property syspass1() As String
        Get
            Return _sPass1
        End Get
        Set(ByVal Value As String)
            _sPass1 = Value
        End Set
    End Property

#End Region


    ''' <summary>
    ''' Nothing is written unless the password check passes, so even a change to DocPath alone needs
    ''' a matching password of at least six characters.
    ''' </summary>
    Public Sub SaveSettings()
        Try
            sCheckPasswort = checkPasswort()
            If sCheckPasswort.Length > 0 Then
                MessageBox.Show(sCheckPasswort, "Warnung", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' GetProperties returns the public properties, here DocPath, syspass and syspass1.
            ' Each is saved under its own name, so a newly added property is stored automatically
            ' but also needs a read in loadSettings to come back.
            For Each pi In Me.GetType.GetProperties
                Select Case pi.Name
                    Case "syspass", "syspass1"
                        ' Only the password values are encrypted; saveData2DB then trims the
                        ' encrypted text before storing it.
                        saveData2DB(pi.Name, encrypt(CStr(pi.GetValue(Me, Nothing))))
                    Case Else
                        saveData2DB(pi.Name, CType(pi.GetValue(Me, Nothing), String))
                End Select
            Next
            ' Reloading replaces the values in memory with those read back and decrypted from the
            ' table.
            loadSettings()
        Catch ex As Exception
            ' Errors from reflection or the database are only logged; the caller gets no sign of
            ' them.
            errLog(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Reads both password properties by name and returns an error text, or an empty string when
    ''' they match and are at least six characters long.
    ''' </summary>
    Function checkPasswort() As String
        Dim sMessage As String = ""
        Try

            Dim sPass As String = ""
            Dim sPass1 As String = ""
            Dim sError As String = ""

            For Each pi In Me.GetType.GetProperties
                Select Case pi.Name
                    Case "syspass"
                        sPass = CType(pi.GetValue(Me, Nothing), String)
                    Case "syspass1"
                        sPass1 = CType(pi.GetValue(Me, Nothing), String)
                End Select
            Next
            If sPass <> sPass1 Then
                sError = "Kennwörter unterscheiden sich!"
            End If
            ' This check runs after the comparison, so when both rules fail the length message
            ' wins: "abc" against "abcd" returns "Kennwort zu kurz!". An empty password is always
            ' too short.
            If sPass.Length < 6 Then
                sError = "Kennwort zu kurz!"
            End If
            sMessage = sError
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
        ' On an exception the initial empty message is returned, and SaveSettings treats that as a
        ' pass.
        Return sMessage
    End Function

    ''' <summary>
    ''' Reads the three keys from tblConfig, taking fWert as the value for a matching fArt, the same
    ''' layout saveData2DB writes.
    ''' </summary>
    Sub loadSettings()
        Dim _syspass, _syspass1 As String
        Try
            DocPath = get_RetVal1("DocPath", tblConfig, "fWert", "fArt")
            _syspass = get_RetVal1("syspass", tblConfig, "fWert", "fArt")
            _syspass1 = get_RetVal1("syspass1", tblConfig, "fWert", "fArt")
            ' An empty stored password is not passed to Decrypt and leaves the current property
            ' value unchanged.
            If _syspass.Length > 0 Then
                syspass = Decrypt(_syspass)
            End If
            If _syspass1.Length > 0 Then
                syspass1 = Decrypt(_syspass1)
            End If

        Catch ex As Exception
            errLog("Fehler in: " & MethodBase.GetCurrentMethod.Name & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts or updates one setting: it counts rows whose fArt equals the key, updates fWert on
    ''' all of them if any exist, and otherwise inserts a new row.
    ''' </summary>
    Sub saveData2DB(ByVal sArt As String, ByVal sValue As String)
        Try
            ' Leading and trailing blanks are dropped, so " C:\Docs " is stored as "C:\Docs".
            sValue = Trim(sValue)
            ' Single quotes are doubled for the SQL literal, so O'Neil becomes 'O''Neil'.
            If getDSSQL("select count(ID) from " & tblConfig & " where fArt = '" & Replace(sArt, "'", "''") & "'", 0) > 0 Then
                execSQL("update  " & tblConfig & " set  fWert = '" & Replace(sValue, "'", "''") & "' where fArt = '" & Replace(sArt, "'", "''") & "'", "")
            Else
                execSQL("insert into " & tblConfig & " (fArt, fWert) values ('" & Replace(sArt, "'", "''") & "', '" & Replace(sValue, "'", "''") & "')", "")
            End If

        Catch ex As Exception
            errLog("Fehler in: " & MethodBase.GetCurrentMethod.Name & vbNewLine & ex.ToString)
        End Try

    End Sub

End Class

''' <summary>
''' Modal grid editor that shows frmPass and returns the text of its tPass box when the dialog ends
''' with OK. On any other result, or without an editor service, the incoming value is returned
''' unchanged.
''' </summary>
Class StringEditor : Inherits UITypeEditor
    Public Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
        Return UITypeEditorEditStyle.Modal
    End Function
    Public Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
        Dim edSvc As IWindowsFormsEditorService = DirectCast(provider.GetService(GetType(IWindowsFormsEditorService)), IWindowsFormsEditorService)
        If Not edSvc Is Nothing Then
            Dim myForm As New frmPass
            If myForm.ShowDialog = DialogResult.OK Then
                value = myForm.tPass.Text
            End If
            myForm.Dispose()
        End If
        Return value
    End Function
End Class

''' <summary>
''' Drop-down grid editor for a string made of the letters A to G, shown as a checked list.
''' </summary>
Public Class CheckedLettersEditor : Inherits UITypeEditor

    ''' <summary>
    ''' Both fields live as long as the editor instance, so the list box built on the first edit is
    ''' reused by later ones.
    ''' </summary>
    Dim edSvc As IWindowsFormsEditorService
    Dim lstConditions As CheckedListBox  ' The control that will
    ' provide the UI with which the user will determine the search
    ' conditions.

    Public Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
        ' Without a context or a target instance no editor button is offered.
        If Not context Is Nothing AndAlso Not context.Instance Is Nothing Then
            Return UITypeEditorEditStyle.DropDown
        Else
            Return UITypeEditorEditStyle.None
        End If
    End Function

    Public Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object

        If Not context Is Nothing And Not context.Instance Is Nothing And Not provider Is Nothing Then

            ' If the list box has not been created then create it.
            If lstConditions Is Nothing Then
                lstConditions = New CheckedListBox
                lstConditions.Height = 125
                lstConditions.ThreeDCheckBoxes = False
                lstConditions.CheckOnClick = True
                lstConditions.BackColor = Drawing.Color.GhostWhite
                lstConditions.Items.Add("A")
                lstConditions.Items.Add("B")
                lstConditions.Items.Add("C")
                lstConditions.Items.Add("D")
                lstConditions.Items.Add("E")
                lstConditions.Items.Add("F")
                lstConditions.Items.Add("G")

            End If

            ' A Nothing value is treated as an empty string, so no letter ends up checked.
            If value Is Nothing Then _
                value = ""

            Dim i As Integer

            ' The checks of an earlier edit are cleared first; a letter without an item is skipped.
            For Integer1 As Integer = 0 To lstConditions.Items.Count - 1
                lstConditions.SetItemChecked(Integer1, False)
            Next
            For Integer1 As Integer = 0 To value.ToString.Length - 1

                ' Each character is looked up as a whole item. FindStringExact ignores case, so
                ' "c" checks C, and a character with no matching item gives -1.
                i = lstConditions.FindStringExact( _
                        value.ToString.Substring(Integer1, 1))

                If i >= 0 Then lstConditions.SetItemChecked(i, True)

            Next


            ' Show the list box as a drop-down.
            edSvc = DirectCast(provider.GetService(GetType(IWindowsFormsEditorService)), IWindowsFormsEditorService)
            ' DropDownControl blocks until the drop-down closes; without the service the list is
            ' never shown and the checks taken from value are returned.
            If edSvc IsNot Nothing Then

                ' Drop down the list box so the user can make a selection.
                edSvc.DropDownControl(lstConditions)
            End If

            ' Build the return value based on checked items in the list.
            Dim sReturnValue As String = ""
            Dim listbox As CheckedListBox = lstConditions
            ' CheckedItems follow list order, not input order: a value of "CA" comes back as "AC",
            ' and a repeated letter collapses to one.
            For Integer1 As Integer = 0 To listbox.CheckedItems.Count - 1
                sReturnValue &= _
                    listbox.CheckedItems(Integer1).ToString
            Next  ' Integer1

            ' We're finished with the list box.
            listbox = Nothing

            ' If the context, instance or provider is missing, this line is not reached and the
            ' function returns Nothing.
            EditValue = sReturnValue

        End If
    End Function

End Class

''' <summary>
''' Modal editor that lets the user pick a .txt file and returns its full path.
''' </summary>
Public Class TextFileEditor : Inherits UITypeEditor
    Public Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
        If Not context Is Nothing AndAlso Not context.Instance Is Nothing Then
            Return UITypeEditorEditStyle.Modal
        Else
            Return UITypeEditorEditStyle.None
        End If
    End Function

    Public Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object

        ' Any dialog result other than OK leaves Nothing as the return value; the incoming value
        ' is not passed back.
        EditValue = Nothing

        Dim OpenFileDialog1 As New OpenFileDialog

        OpenFileDialog1.DefaultExt = "txt"

        OpenFileDialog1.Filter = "Text files (*.txt)|*.txt"

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

            EditValue = OpenFileDialog1.FileName

        Else
            ' do nothing
        End If
        OpenFileDialog1.Dispose()

    End Function
End Class

''' <summary>
''' DateTimePicker that can show an empty field. Value, CustomFormat and Format are shadowed, not
''' overridden, so code that holds the control as a plain DateTimePicker reads the base members,
''' whose date cannot be DateTime.MinValue.
''' </summary>
Public Class MHDatePicker
    Inherits DateTimePicker

    Private mdtmValue As DateTime = Now
    Private mstrCustomFormat As String
    Private mdtpFormat As DateTimePickerFormat = DateTimePickerFormat.Short
    ''' <summary>
    ''' When True, the next Value assignment is stored as no date, whatever date it carries; the
    ''' setter resets the flag.
    ''' </summary>
    Private mblnSettoNull As Boolean
    Private mdtmMinValue As DateTime = DateTime.MinValue
    Private mstrText As String


    ' Creates a new DateTimePicker control.
    Public Sub New()

        MyBase.New()

        ' Set the Format property to custom.
        Format = DateTimePickerFormat.Custom

        'Clear the date in the DateTimePicker
        CustomFormat = " "
        ' Only the shadowed Value becomes DateTime.MinValue; the base control keeps its own date,
        ' which the blank format hides.
        Value = DateTime.MinValue

    End Sub

    ''' <summary>
    ''' Repeats the blanking done in the constructor, so the field can be reset to no date at any
    ''' time.
    ''' </summary>
    Public Sub clearDTP()
        Format = DateTimePickerFormat.Custom

        'Clear the date in the DateTimePicker
        CustomFormat = " "
        Value = DateTime.MinValue
    End Sub


    ' Allow this property to be exposed to the designer
    ' because it needs to be able to handle Nullable types i.e.
    ' default value should be null so use MergableProperty.
    ' Also, don’t permit referencing the Value property from within
    ' the designer InitializeComponent procedure.
    <System.ComponentModel.Category("Behavior"), _
    System.ComponentModel.Description( _
    "Accepts legitimate date value or DateTime.MinValue."), _
     System.ComponentModel.MergableProperty(False)> _
    Public Shadows Property Value() As DateTime
        Get
            ' Get the value.
            Return mdtmValue
        End Get
        Set(ByVal Value As DateTime)

            ' When value is set to null i.e. DateTime.MinValue, show no date.
            If mblnSettoNull = True Or DateTime.Compare _
                                (Value, DateTime.MinValue) = 0 Then

                ' The base Value is left alone here because DateTimePicker rejects dates before
                ' its MinDate; the blank format hides whatever date it still holds.
                mblnSettoNull = False
                mdtmValue = DateTime.MinValue

            Else
                ' When value is set to <> null, then show the value.
                mdtmValue = Value
                ' Only real dates are passed to the base control, which raises OnValueChanged
                ' only for a changed date, so the date is made visible here as well.
                CustomFormat = "dd.MM.yyyy"
                ' If the date differs, the base raises OnValueChanged, which assigns this setter
                ' again with the same date; that second base assignment changes nothing and raises
                ' no further event.
                MyBase.Value = mdtmValue
            End If

        End Set
    End Property

    ''' <summary>
    ''' A single space as the format renders the control blank, which is how no date is displayed.
    ''' </summary>
    Public Shadows Property CustomFormat() As String
        Get
            Return mstrCustomFormat
        End Get
        Set(ByVal Value As String)

            ' Save the custom format locally.
            mstrCustomFormat = Value

            ' Set the CustomFormat property.
            MyBase.CustomFormat = mstrCustomFormat
            ' Mono's DateTimePicker repaints on a new Value only, not on a new format.
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' CustomFormat only takes effect while Format is Custom, which is why every blanking and
    ''' redisplay path sets Format first.
    ''' </summary>
    Public Shadows Property Format() As DateTimePickerFormat
        Get
            Return mdtpFormat
        End Get
        Set(ByVal Value As DateTimePickerFormat)

            ' Save the format locally.
            mdtpFormat = Value

            ' Set the Format property of DateTimePicker.
            MyBase.Format = mdtpFormat

        End Set
    End Property


    ''' <summary>
    ''' Replaces the cached brush so the background painting in WndProc uses the new colour; the old
    ''' brush is disposed first.
    ''' </summary>
    Public Shadows Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As Color)
            If mBackBrush IsNot Nothing Then mBackBrush.Dispose()
            MyBase.BackColor = Value
            mBackBrush = New SolidBrush(BackColor)
            Invalidate()
        End Set
    End Property

    Private mBackBrush As SolidBrush
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' For message 20 the base handler is skipped and the client area is filled with the
        ' back-colour brush on the device context passed in WParam. The brush is created here if
        ' BackColor was never set.
        If m.Msg = 20 Then
            Dim g As Graphics = Graphics.FromHdc(m.WParam)
            If mBackBrush Is Nothing Then mBackBrush = New SolidBrush(BackColor)
            g.FillRectangle(mBackBrush, Me.ClientRectangle)
            g.Dispose()
        Else
            MyBase.WndProc(m)
        End If
    End Sub


    ''' <summary>
    ''' Delete, F2 and Backspace clear the date; the flag set below is consumed by the Value
    ''' assignment, which resets it.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)

        ' If DEL, F2 or BACKSPACE key is pressed, clear the content.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.F2 _
            Or e.KeyCode = Keys.Back Then

            ' Clear the date.
            mblnSettoNull = True

            ' Set the format to show no date.
            Format = DateTimePickerFormat.Custom
            CustomFormat = " "

            Value = DateTime.MinValue


        ElseIf e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down _
            Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then

            ' For arrow keys, redisplay the date
            If IsNothing(Tag) Then
                ' Both Tag branches apply the same format. This only redisplays the base date; the
                ' shadowed Value stays DateTime.MinValue until the base raises ValueChanged.
                Format = DateTimePickerFormat.Custom
                CustomFormat = "dd.MM.yyyy"
            Else
                Format = DateTimePickerFormat.Custom
                CustomFormat = "dd.MM.yyyy"

            End If

        End If
        ' The key is always passed on, so the base still handles arrow navigation after the format
        ' change.
        MyBase.OnKeyDown(e)

    End Sub

    ''' <summary>
    ''' A right click builds a new two-item menu with clear and today actions before the base
    ''' handles the click.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim contextmenu1 As New System.Windows.Forms.ContextMenu()
            Dim menu1 As New System.Windows.Forms.MenuItem()
            Dim menu2 As New System.Windows.Forms.MenuItem()

            menu1.Text = "Datum leeren"
            menu2.Text = "Datum Heute"

            contextmenu1.MenuItems.Add(menu1)
            contextmenu1.MenuItems.Add(menu2)
            AddHandler menu1.Click, AddressOf mnuClearDate_Click
            AddHandler menu2.Click, AddressOf mnuToday_Click
            ' Make the shortcut menu visible. The menu of the last click goes.
            If Me.ContextMenu IsNot Nothing Then Me.ContextMenu.Dispose()
            Me.ContextMenu = contextmenu1
        End If
        MyBase.OnMouseDown(e)
    End Sub

    Private Sub mnuClearDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clear the date.
        mblnSettoNull = True

        ' Set the format to show no date.
        Format = DateTimePickerFormat.Custom
        CustomFormat = " "

        Value = DateTime.MinValue
    End Sub


    Private Sub mnuToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Format = DateTimePickerFormat.Custom
        If IsNothing(Tag) Then
            CustomFormat = "dd.MM.yyyy"
        Else
            CustomFormat = "dd.MM.yyyy"

        End If
        ' Date strips the time part, so the stored Value is midnight today; because it is not
        ' DateTime.MinValue, it reaches the base control.
        Value = DateTime.Now.Date
    End Sub


    ''' <summary>
    ''' Runs when the base date changes, either from user input or from the Value setter. It makes
    ''' the date visible and copies MyBase.Value into the shadowed Value so both agree. Subscribers
    ''' are notified only after that copy, so they read the new date.
    ''' </summary>
    Protected Overrides Sub OnValueChanged(ByVal eventargs As System.EventArgs)

        Format = DateTimePickerFormat.Custom
        If IsNothing(Tag) Then
            CustomFormat = "dd.MM.yyyy"
        Else
            CustomFormat = "dd.MM.yyyy"

        End If
        Value = MyBase.Value
        MyBase.OnValueChanged(eventargs)

    End Sub

    ''' <summary>
    ''' Gaining focus sets a highlight colour through the shadowed BackColor, which also renews the
    ''' painting brush.
    ''' </summary>
    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        BackColor = Color.LightSteelBlue
        MyBase.OnEnter(e)
    End Sub


End Class
