Option Explicit On

Imports System.Collections.Generic

Public Class Validator
    ''' <summary>
    ''' Title is shared, so changing it sets the caption of every later message box from every
    ''' Validator method.
    ''' </summary>
    Private Shared m_Title As String = "Entry Error"

  

    Public Shared Property Title() As String
        Get
            Return m_Title
        End Get
        Set(ByVal value As String)
            m_Title = value
        End Set
    End Property

    ''' <summary>
    ''' Each check names the field through textBox.Tag, which must hold a value. On failure it shows
    ''' the message, returns the user to the box and returns False.
    ''' </summary>
    Public Shared Function IsPresent(ByVal textBox As TextBox) As Boolean
        If textBox.Text = "" Then
            MessageBox.Show(textBox.Tag.ToString() _
               & " is a required field.", Title)
            textBox.Select()
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' The method returns True at the first item whose Check is True. An empty list, or one with
    ''' nothing checked, gives False.
    ''' </summary>
    Public Shared Function checkOrNot(ByVal DataItems As List(Of DataEntry)) As Boolean
        For Each DataItem As DataEntry In DataItems
            If DataItem.Check = True Then
                Return True
            End If
        Next
        Return False
    End Function
    Public Shared Function IsLessthan100(ByVal textbox As TextBox) As Boolean
        Dim value As Decimal
        Try
            value = Convert.ToDecimal(textbox.Text)
            ' Only values above 100 fail, so 100 passes and 100.5 does not. Negative values also
            ' pass.
            If value > 100 Then
                MessageBox.Show(textbox.Tag.ToString() & " must be a decimal value less than 100.", Title)
                textbox.SelectAll()
                textbox.Focus()
                Return False
            End If
            Return True
        Catch badEntry As FormatException
            MessageBox.Show(textbox.Tag.ToString() _
                  & " must be a decimal value.", Title)
            textbox.SelectAll()
            textbox.Focus()
            Return False
        End Try
    End Function


    Public Shared Function IsPresent(ByVal combobox As ComboBox) As Boolean
        If combobox.Text = "" Then
            MessageBox.Show(combobox.Tag.ToString() _
             & " is a required field.", Title)
            combobox.Select()
            Return False
        Else
            Return True
        End If
    End Function
    Public Shared Function ListEmpty(ByVal ListOf As List(Of DataEntry)) As Boolean
        If ListOf.Count > 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    Public Shared Function IsDecimal(ByVal textBox As TextBox) As Boolean
        Try
            Dim Number As Decimal = Convert.ToDecimal(textBox.Text)
            Return True
        Catch badEntry As FormatException
            MessageBox.Show(textBox.Tag.ToString() _
                  & " must be a decimal value.", Title)
            textBox.SelectAll()
            textBox.Focus()
            Return False
        End Try
    End Function

    Public Shared Function IsInt32(ByVal textBox As TextBox) As Boolean
        Try
            ' Text such as "2.5" fails Convert.ToInt32 with FormatException, so only whole numbers
            ' pass.
            Dim number As Integer = Convert.ToInt32(textBox.Text)
            Return True
        Catch badEntry As FormatException
            MessageBox.Show(textBox.Tag.ToString & " must be an integer value.", Title)
            textBox.SelectAll()
            textBox.Focus()
            Return False
        End Try
    End Function

    Public Shared Function IsGreaterThanZero(ByVal textBox As TextBox) As Boolean
        Try
            Dim number As Decimal = Convert.ToDecimal(textBox.Text)
            ' The test is below 1, not below 0, so 0.5 fails along with 0 and negative values. 1
            ' is the smallest value that passes.
            If number < 1 Then
                MessageBox.Show(textBox.Tag.ToString() _
                       & " must be an integer greater than zero.", Title)
                textBox.SelectAll()
                textBox.Focus()
                Return False
            End If
            Return True
        Catch badEntry As Exception
            MessageBox.Show(textBox.Tag.ToString() _
              & " must be an integer value or decimal value.", Title)
            textBox.SelectAll()
            textBox.Focus()
            Return False
        End Try
    End Function
    Public Shared Function IsWithinRange(ByVal textBox As TextBox, ByVal min As Decimal, ByVal max As Decimal) As Boolean
        ' The text is converted without a guard, so it should already have passed IsDecimal;
        ' otherwise CType throws. Both bounds are inclusive: with min 0 and max 30, both 0 and 30
        ' pass.
        Dim number As Decimal = CType(textBox.Text, Decimal)
        If number < min OrElse number > max Then
            MessageBox.Show(textBox.Tag.ToString() & " must be between " & min & " and " & max & ".", Title)
            textBox.SelectAll()
            textBox.Focus()
            Return False
        Else
            Return True
        End If

    End Function

    Public Shared Sub textBoxKeyPress(ByVal textbox As TextBox, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'control keys such as backspace, digits, a negative number, and a decimal point.
        Dim txtstring As String
        Select Case e.KeyChar
            ' An empty Case lets the key through, and only setting e.Handled to True drops it.
            Case Is < " "c
            Case "0"c To "9"c
                'all digits
            Case "-"
                txtstring = Convert.ToString(textbox.Text)
                ' When the whole text is selected, the key replaces it, so the minus is allowed.
                ' Otherwise it is refused whenever the box already holds any text. For example,
                ' "12" beeps and an empty box accepts the minus.
                If textbox.SelectionLength <> textbox.Text.Length Then
                    If txtstring.Contains("-") Then
                        e.Handled = True
                        Beep()
                    Else
                        If txtstring.Length > 0 Then
                            e.Handled = True
                            Beep()
                        End If
                    End If
                End If
            Case "."
                txtstring = Convert.ToString(textbox.Text)
                ' A second point is refused: typing "." into "3.5" beeps, unless the whole text is
                ' selected and about to be replaced.
                If textbox.SelectionLength <> textbox.Text.Length Then
                    If txtstring.Contains(".") Then
                        e.Handled = True
                        Beep()
                    End If
                End If

            Case Else
                e.Handled = True
                Beep()
        End Select
    End Sub

    Public Shared Sub IntKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'only allow positive integers

        Select Case e.KeyChar
            Case Is < " "c
            Case "0"c To "9"c
            Case Else
                e.Handled = True
                Beep()
        End Select
    End Sub
    Public Shared Sub TxtChanged(ByVal txtbox As TextBox, ByRef Amount As Decimal)
        ' Empty text, a lone "." or a lone "-" counts as 0. Text that CDec cannot read leaves
        ' Amount at its previous value, because the Catch is empty.
        If txtbox.Text <> "" And Not txtbox.Text = "." And Not txtbox.Text = "-" Then
            Try
                Amount = CDec(txtbox.Text)
            Catch
            End Try
        Else
            Amount = 0
        End If

    End Sub
    Public Shared Sub txtInterestChange(ByVal txtbox As TextBox, ByRef Percent As Decimal)
        If Not txtbox.Text = "" Then
            ' When the text holds a percent sign, its last character is dropped before converting,
            ' so "5.2500%" gives 5.25. If that fails, the box is rewritten from the previous
            ' Percent, so 5.25 shows as "5.2500%". Empty text leaves Percent unchanged.
            If txtbox.Text.Contains("%") Then
                Try
                    Percent = CDec(txtbox.Text.Remove(txtbox.Text.Length - 1, 1))

                Catch
                    txtbox.Text = FormatPercent(Percent / 100, 4)
                End Try
            Else
                Try
                    Percent = CDec(txtbox.Text)
                Catch
                End Try
            End If
        End If

    End Sub
    Public Shared Sub txtLeave(ByRef txtbox As TextBox, ByRef Amount As Decimal)
        ' Readable text is reformatted with two decimals, so 1234.5 shows as 1,234.50 under the
        ' current culture's separators. Empty text or a lone "." shows the current Amount instead.
        ' After TxtChanged has run on the same variable, that Amount is 0, giving 0.00.
        If Not txtbox.Text = "" And Not txtbox.Text = "." Then
            Try
                Amount = Convert.ToDecimal(txtbox.Text)
                txtbox.Text = FormatNumber(Amount, 2)
            Catch
                MessageBox.Show("The value was either too large or too small, please check your value again.", "My Home Software", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtbox.SelectAll()
                txtbox.Focus()
            End Try
        Else
            txtbox.Text = FormatNumber(Amount, 2)
        End If

    End Sub
    Public Shared Sub txtInterestLeave(ByRef txtInterestRate As TextBox, ByRef Percent As Decimal)
        ' Text without a percent sign is read as a plain number and rewritten with four decimals,
        ' so "6.5" becomes "6.5000%". Unreadable text shows the previous Percent instead. Text
        ' that already holds "%", and a lone ".", are left untouched.
        If txtInterestRate.Text.Contains("%") = False And txtInterestRate.Text <> "" And txtInterestRate.Text <> "." Then

            Try
                Percent = Convert.ToDecimal(txtInterestRate.Text)
            Catch
            End Try
            txtInterestRate.Text = FormatPercent(Percent / 100, 4)
        End If
        ' The first check never leaves the box empty. Only text that was empty on entry therefore
        ' resets Percent to 0 and shows "0.0000%".
        If txtInterestRate.Text = "" Then
            Percent = 0
            txtInterestRate.Text = FormatPercent(Percent / 100, 4)
        End If
    End Sub
    Public Shared Sub txtClick(ByRef txtbox As TextBox)
        txtbox.SelectAll()
        txtbox.Focus()
    End Sub
    Public Shared Sub DescriptionComboBox(ByRef Combobox As ComboBox)
        ' Contains compares strings case-sensitively, so "Tax" and "tax" become two separate
        ' items. Empty text is not screened out.
        If Not Combobox.Items.Contains(Combobox.Text) Then
            Combobox.Items.Add(Combobox.Text)
        End If
    End Sub


End Class
