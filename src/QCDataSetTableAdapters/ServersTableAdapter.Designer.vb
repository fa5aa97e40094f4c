Namespace QCDataSetTableAdapters
    
    Partial Public Class ServersTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert( ByVal Name As String,  _
                    ByVal URL As String,  _
                    ByVal Comment As String,  _
                    ByVal Thousand As String,  _
                    ByVal _Decimal As String,  _
                    ByVal conv As Boolean,  _
                    ByVal String1 As String,  _
                    ByVal String2 As String,  _
                    ByVal String3 As String,  _
                    ByVal String4 As String,  _
                    ByVal Html As Integer,  _
                    ByVal Number As Integer,  _
                    ByVal dd_String1 As String,  _
                    ByVal dd_String2 As String,  _
                    ByVal dd_String3 As String,  _
                    ByVal dd_String4 As String,  _
                    ByVal dd_Html As Integer,  _
                    ByVal dd_Number As Integer,  _
                    ByVal dm_String1 As String,  _
                    ByVal dm_String2 As String,  _
                    ByVal dm_String3 As String,  _
                    ByVal dm_String4 As String,  _
                    ByVal dm_Html As Integer,  _
                    ByVal dm_Number As Integer,  _
                    ByVal dy_String1 As String,  _
                    ByVal dy_String2 As String,  _
                    ByVal dy_String3 As String,  _
                    ByVal dy_String4 As String,  _
                    ByVal dy_Html As Integer,  _
                    ByVal dy_Number As Integer,  _
                    ByVal th_String1 As String,  _
                    ByVal th_String2 As String,  _
                    ByVal th_String3 As String,  _
                    ByVal th_String4 As String,  _
                    ByVal th_Html As Integer,  _
                    ByVal th_Number As Integer,  _
                    ByVal tm_String1 As String,  _
                    ByVal tm_String2 As String,  _
                    ByVal tm_String3 As String,  _
                    ByVal tm_String4 As String,  _
                    ByVal tm_Html As Integer,  _
                    ByVal tm_Number As Integer,  _
                    ByVal Vol_String1 As String,  _
                    ByVal Vol_String2 As String,  _
                    ByVal Vol_String3 As String,  _
                    ByVal Vol_String4 As String,  _
                    ByVal Vol_Html As Integer,  _
                    ByVal Vol_Number As Integer,  _
                    ByVal Open_String1 As String,  _
                    ByVal Open_String2 As String,  _
                    ByVal Open_String3 As String,  _
                    ByVal Open_String4 As String,  _
                    ByVal Open_Html As Integer,  _
                    ByVal Open_Number As Integer,  _
                    ByVal Close_String1 As String,  _
                    ByVal Close_String2 As String,  _
                    ByVal Close_String3 As String,  _
                    ByVal Close_String4 As String,  _
                    ByVal Close_Html As Integer,  _
                    ByVal Close_Number As Integer,  _
                    ByVal Low_String1 As String,  _
                    ByVal Low_String2 As String,  _
                    ByVal Low_String3 As String,  _
                    ByVal Low_String4 As String,  _
                    ByVal Low_Html As Integer,  _
                    ByVal Low_Number As Integer,  _
                    ByVal High_String1 As String,  _
                    ByVal High_String2 As String,  _
                    ByVal High_String3 As String,  _
                    ByVal High_String4 As String,  _
                    ByVal High_Html As Integer,  _
                    ByVal High_Number As Integer,  _
                    ByVal ZID As Integer) As Integer
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Name,String)
            End If
            If (URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("URL")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(URL,String)
            End If
            If (Comment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Comment")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Comment,String)
            End If
            If (Thousand Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Thousand")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Thousand,String)
            End If
            If (_Decimal Is Nothing) Then
                Throw New Global.System.ArgumentNullException("_Decimal")
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(_Decimal,String)
            End If
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(conv,Boolean)
            If (String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("String1")
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(String1,String)
            End If
            If (String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("String2")
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(String2,String)
            End If
            If (String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("String3")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(String3,String)
            End If
            If (String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("String4")
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(String4,String)
            End If
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(Html,Integer)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(Number,Integer)
            If (dd_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dd_String1")
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(dd_String1,String)
            End If
            If (dd_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dd_String2")
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(dd_String2,String)
            End If
            If (dd_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dd_String3")
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(dd_String3,String)
            End If
            If (dd_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dd_String4")
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(dd_String4,String)
            End If
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(dd_Html,Integer)
            Me.Adapter.InsertCommand.Parameters(17).Value = CType(dd_Number,Integer)
            If (dm_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dm_String1")
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(dm_String1,String)
            End If
            If (dm_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dm_String2")
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(dm_String2,String)
            End If
            If (dm_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dm_String3")
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(dm_String3,String)
            End If
            If (dm_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dm_String4")
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(dm_String4,String)
            End If
            Me.Adapter.InsertCommand.Parameters(22).Value = CType(dm_Html,Integer)
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(dm_Number,Integer)
            If (dy_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dy_String1")
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(dy_String1,String)
            End If
            If (dy_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dy_String2")
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(dy_String2,String)
            End If
            If (dy_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dy_String3")
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(dy_String3,String)
            End If
            If (dy_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dy_String4")
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(dy_String4,String)
            End If
            Me.Adapter.InsertCommand.Parameters(28).Value = CType(dy_Html,Integer)
            Me.Adapter.InsertCommand.Parameters(29).Value = CType(dy_Number,Integer)
            If (th_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("th_String1")
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(th_String1,String)
            End If
            If (th_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("th_String2")
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(th_String2,String)
            End If
            If (th_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("th_String3")
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(th_String3,String)
            End If
            If (th_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("th_String4")
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(th_String4,String)
            End If
            Me.Adapter.InsertCommand.Parameters(34).Value = CType(th_Html,Integer)
            Me.Adapter.InsertCommand.Parameters(35).Value = CType(th_Number,Integer)
            If (tm_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("tm_String1")
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(tm_String1,String)
            End If
            If (tm_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("tm_String2")
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(tm_String2,String)
            End If
            If (tm_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("tm_String3")
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(tm_String3,String)
            End If
            If (tm_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("tm_String4")
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(tm_String4,String)
            End If
            Me.Adapter.InsertCommand.Parameters(40).Value = CType(tm_Html,Integer)
            Me.Adapter.InsertCommand.Parameters(41).Value = CType(tm_Number,Integer)
            If (Vol_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Vol_String1")
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(Vol_String1,String)
            End If
            If (Vol_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Vol_String2")
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(Vol_String2,String)
            End If
            If (Vol_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Vol_String3")
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(Vol_String3,String)
            End If
            If (Vol_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Vol_String4")
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(Vol_String4,String)
            End If
            Me.Adapter.InsertCommand.Parameters(46).Value = CType(Vol_Html,Integer)
            Me.Adapter.InsertCommand.Parameters(47).Value = CType(Vol_Number,Integer)
            If (Open_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Open_String1")
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(Open_String1,String)
            End If
            If (Open_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Open_String2")
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(Open_String2,String)
            End If
            If (Open_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Open_String3")
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(Open_String3,String)
            End If
            If (Open_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Open_String4")
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(Open_String4,String)
            End If
            Me.Adapter.InsertCommand.Parameters(52).Value = CType(Open_Html,Integer)
            Me.Adapter.InsertCommand.Parameters(53).Value = CType(Open_Number,Integer)
            If (Close_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Close_String1")
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(Close_String1,String)
            End If
            If (Close_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Close_String2")
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(Close_String2,String)
            End If
            If (Close_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Close_String3")
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(Close_String3,String)
            End If
            If (Close_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Close_String4")
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(Close_String4,String)
            End If
            Me.Adapter.InsertCommand.Parameters(58).Value = CType(Close_Html,Integer)
            Me.Adapter.InsertCommand.Parameters(59).Value = CType(Close_Number,Integer)
            If (Low_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Low_String1")
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(Low_String1,String)
            End If
            If (Low_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Low_String2")
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(Low_String2,String)
            End If
            If (Low_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Low_String3")
            Else
                Me.Adapter.InsertCommand.Parameters(62).Value = CType(Low_String3,String)
            End If
            If (Low_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Low_String4")
            Else
                Me.Adapter.InsertCommand.Parameters(63).Value = CType(Low_String4,String)
            End If
            Me.Adapter.InsertCommand.Parameters(64).Value = CType(Low_Html,Integer)
            Me.Adapter.InsertCommand.Parameters(65).Value = CType(Low_Number,Integer)
            If (High_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("High_String1")
            Else
                Me.Adapter.InsertCommand.Parameters(66).Value = CType(High_String1,String)
            End If
            If (High_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("High_String2")
            Else
                Me.Adapter.InsertCommand.Parameters(67).Value = CType(High_String2,String)
            End If
            If (High_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("High_String3")
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(High_String3,String)
            End If
            If (High_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("High_String4")
            Else
                Me.Adapter.InsertCommand.Parameters(69).Value = CType(High_String4,String)
            End If
            Me.Adapter.InsertCommand.Parameters(70).Value = CType(High_Html,Integer)
            Me.Adapter.InsertCommand.Parameters(71).Value = CType(High_Number,Integer)
            Me.Adapter.InsertCommand.Parameters(72).Value = CType(ZID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
