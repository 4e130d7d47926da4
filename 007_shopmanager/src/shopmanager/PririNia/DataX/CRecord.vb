Option Strict On

Namespace ShopManager.PririNia.DataX
    ''' <summary>
    ''' One table row, held as a field-name-to-value hashtable together with the table name, key
    ''' name and key type. Subclasses supply Load and Save, while this base builds key-based SQL and
    ''' moves values to and from forms.
    ''' </summary>
    Public MustInherit Class CRecord
        Implements IRecord

        Protected myDbEngine As IDbEngine
        Protected myTableName As String
        Protected myPkName As String
        ''' <summary>
        ''' The key type is numeric unless a subclass or the setter changes it.
        ''' </summary>
        Protected myPkType As EPKType = EPKType.NumberType

        Public Property DbEngine() As IDbEngine Implements IRecord.DbEngine
            Get
                Return Me.myDbEngine
            End Get
            Set(ByVal Value As IDbEngine)
                Me.myDbEngine = Value
            End Set
        End Property

        Public Property TableName() As String Implements IRecord.TableName
            Get
                Return Me.myTableName
            End Get
            Set(ByVal Value As String)
                Me.myTableName = Value
            End Set
        End Property

        ''' <summary>
        ''' The getter never throws: a missing field, or no values at all, returns Nothing. The
        ''' setter creates the hashtable on first write, so assigning a single field is enough to
        ''' start a new row.
        ''' </summary>
        Default Public Property Values(ByVal fieldName As String) As Object
            Get
                If IsNothing(Me.valuesHash) Then
                    Return Nothing
                End If
                If Me.valuesHash.Contains(fieldName) Then
                    Return Me.valuesHash.Item(fieldName)
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal Value As Object)
                If IsNothing(Me.valuesHash) Then
                    Me.valuesHash = New Hashtable
                End If
                If Me.valuesHash.Contains(fieldName) Then
                    Me.valuesHash(fieldName) = Value
                Else
                    Me.valuesHash.Add(fieldName, Value)
                End If
            End Set
        End Property

        Public Property PkName() As String Implements IRecord.PkName
            Get
                Return Me.myPkName
            End Get
            Set(ByVal value As String)
                Me.myPkName = value
            End Set
        End Property

        Public Property PkType() As EPKType Implements IRecord.PkType
            Get
                Return Me.myPkType
            End Get
            Set(ByVal Value As EPKType)
                Me.myPkType = Value
            End Set
        End Property

        Public MustOverride Function Load(ByVal pkValue As String) As Boolean Implements IRecord.Load

        Public MustOverride Function Save() As Boolean Implements IRecord.Save

        ''' <summary>
        ''' Does nothing if there are no values or the field is absent.
        ''' </summary>
        Public Sub Remove(ByVal fieldName As String) Implements IRecord.Remove
            If Not IsNothing(Me.valuesHash) Then
                If Me.valuesHash.Contains(fieldName) Then
                    Me.valuesHash.Remove(fieldName)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Throws a descriptive exception for the first missing item, checked in this order:
        ''' engine, table name, key name, values. Callers therefore see either True or an exception.
        ''' </summary>
        Protected Function CheckData() As Boolean
            If IsNothing(Me.myDbEngine) Then
                Throw New Exception("保存数据时应指定数据引擎")
            End If

            If Me.myTableName = "" Then
                Throw New Exception("请指定数据表的名称")
            End If

            If Me.myPkName = "" Then
                Throw New Exception("请指定数据表的主键名称")
            End If

            If IsNothing(Me.valuesHash) Then
                Throw New Exception("请指定需要保存的数据")
            ElseIf Me.valuesHash.Count < 1 Then
                Throw New Exception("请指定需要保存的数据")
            End If

            Return True
        End Function

        Private Function IRecord_CheckData() As Boolean Implements IRecord.CheckData
            Return Me.CheckData()
        End Function

        ''' <summary>
        ''' For each stored field, finds the first control anywhere in the form whose Name equals
        ''' the field name. Text boxes get the value as text, combo boxes get SelectedValue as an
        ''' Integer, and date pickers get a Date; DBNull values leave combo boxes and pickers
        ''' unchanged. Anything that is not a Form is ignored, and the result is always True.
        ''' </summary>
        Public Function WriteForm(ByVal frm As Object) As Boolean Implements IRecord.WriteForm
            If TypeOf frm Is Form Then

                Dim f As Form = CType(frm, Form)

                If Not IsNothing(Me.valuesHash) Then
                    Dim k As Object
                    For Each k In Me.valuesHash.Keys
                        Dim ctl() As Control
                        ctl = f.Controls.Find(k.ToString, True)
                        If Not IsNothing(ctl) AndAlso ctl.Length > 0 Then
                            If TypeOf ctl(0) Is TextBox Then
                                ' DBNull converts to an empty string, so a null field clears the
                                ' text box.
                                CType(ctl(0), TextBox).Text = Me.valuesHash.Item(k).ToString
                            ElseIf TypeOf ctl(0) Is ComboBox Then
                                If Not IsDBNull(Me.valuesHash.Item(k)) Then
                                    CType(ctl(0), ComboBox).SelectedValue = CType(Me.valuesHash.Item(k), Integer)
                                End If
                            ElseIf TypeOf ctl(0) Is DateTimePicker Then
                                If Not IsDBNull(Me.valuesHash.Item(k)) Then
                                    CType(ctl(0), DateTimePicker).Value = CType(Me.valuesHash.Item(k), Date)
                                End If
                            End If
                        End If
                    Next
                End If
            End If
            Return True
        End Function

        ''' <summary>
        ''' Replaces all values with those read from the form's controls, so any field without a
        ''' matching control is dropped.
        ''' </summary>
        Public Function ReadForm(ByVal frm As Object) As Boolean Implements IRecord.ReadForm
            If TypeOf frm Is Form Then
                Dim f As Form = CType(frm, Form)

                Me.valuesHash = New Hashtable
                Me.ReadControls(f)
            End If

            Return True

        End Function

        ''' <summary>
        ''' Reads text boxes, combo boxes and date pickers directly, and recurses into any other
        ''' control that has children. Date values are stored as text, and Item assignment
        ''' overwrites, so a later control with the same name wins.
        ''' </summary>
        Private Sub ReadControls(ByVal parent As Control)
            Dim ctl As Control
            For Each ctl In parent.Controls
                If TypeOf ctl Is TextBox Then
                    Me.valuesHash.Item(ctl.Name) = CType(ctl, TextBox).Text
                ElseIf TypeOf ctl Is ComboBox Then
                    Me.valuesHash.Item(ctl.Name) = CType(ctl, ComboBox).SelectedValue
                ElseIf TypeOf ctl Is DateTimePicker Then
                    Me.valuesHash.Item(ctl.Name) = CType(ctl, DateTimePicker).Value.ToString
                ElseIf ctl.HasChildren Then
                    Me.ReadControls(ctl)
                End If
            Next
        End Sub

        ''' <summary>
        ''' A numeric key is parsed as a Decimal and written in invariant form, so the SQL always
        ''' uses a dot as the decimal separator. A string key is quoted with its single quotes
        ''' doubled. Parse or query failures return False.
        ''' </summary>
        Public Function PkExists(ByVal pkValue As Object) As Boolean Implements IRecord.PkExists
            Try
                Dim cmdStr As String = ""
                If Me.myPkType = EPKType.NumberType Then
                    cmdStr = "Select Top 1 " & Me.myPkName & " From " & Me.myTableName & _
                        " Where " & Me.myPkName & "=" & Decimal.Parse(pkValue.ToString).ToString(Globalization.CultureInfo.InvariantCulture) & ";"
                ElseIf Me.myPkType = EPKType.StringType Then
                    cmdStr = "Select Top 1 " & Me.myPkName & " From " & Me.myTableName & _
                        " Where " & Me.myPkName & "='" & Replace(pkValue.ToString, "'", "''") & "';"
                End If

                Return Me.myDbEngine.HasRows(cmdStr)
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Builds the key condition the same way as PkExists and returns the engine's result, or
        ''' False on any failure.
        ''' </summary>
        Public Function Delete(ByVal pkValue As Object) As Boolean Implements IRecord.Delete
            Try
                Dim cmdStr As String = ""
                If Me.myPkType = EPKType.NumberType Then
                    cmdStr = "Delete From " & Me.myTableName & _
                        " Where " & Me.myPkName & "=" & Decimal.Parse(pkValue.ToString).ToString(Globalization.CultureInfo.InvariantCulture) & ";"
                ElseIf Me.myPkType = EPKType.StringType Then
                    cmdStr = "Delete From " & Me.myTableName & _
                        " Where " & Me.myPkName & "='" & Replace(pkValue.ToString, "'", "''") & "';"
                End If

                Return Me.myDbEngine.ExecuteNonQuery(cmdStr)
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Stays Nothing until a value is set, a form is read, or a subclass loads a row. Login and
        ''' Logout set it back to Nothing to mark the logged-out state.
        ''' </summary>
        Protected valuesHash As Hashtable = Nothing

    End Class
End Namespace
