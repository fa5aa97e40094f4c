Namespace QCDataSetTableAdapters
    
    Partial Public Class ServersTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal Name As String, ByVal URL As String, ByVal Comment As String, ByVal Thousand As String, ByVal _Decimal As String, ByVal conv As Boolean, ByVal String1 As String, ByVal String2 As String, ByVal String3 As String, ByVal String4 As String, ByVal Html As Integer, ByVal Number As Integer, ByVal dd_String1 As String, ByVal dd_String2 As String, ByVal dd_String3 As String, ByVal dd_String4 As String, ByVal dd_Html As Integer, ByVal dd_Number As Integer, ByVal dm_String1 As String, ByVal dm_String2 As String, ByVal dm_String3 As String, ByVal dm_String4 As String, ByVal dm_Html As Integer, ByVal dm_Number As Integer, ByVal dy_String1 As String, ByVal dy_String2 As String, ByVal dy_String3 As String, ByVal dy_String4 As String, ByVal dy_Html As Integer, ByVal dy_Number As Integer, ByVal th_String1 As String, ByVal th_String2 As String, ByVal th_String3 As String, ByVal th_String4 As String, ByVal th_Html As Integer, ByVal th_Number As Integer, ByVal tm_String1 As String, ByVal tm_String2 As String, ByVal tm_String3 As String, ByVal tm_String4 As String, ByVal tm_Html As Integer, ByVal tm_Number As Integer, ByVal Vol_String1 As String, ByVal Vol_String2 As String, ByVal Vol_String3 As String, ByVal Vol_String4 As String, ByVal Vol_Html As Integer, ByVal Vol_Number As Integer, ByVal Open_String1 As String, ByVal Open_String2 As String, ByVal Open_String3 As String, ByVal Open_String4 As String, ByVal Open_Html As Integer, ByVal Open_Number As Integer, ByVal Close_String1 As String, ByVal Close_String2 As String, ByVal Close_String3 As String, ByVal Close_String4 As String, ByVal Close_Html As Integer, ByVal Close_Number As Integer, ByVal Low_String1 As String, ByVal Low_String2 As String, ByVal Low_String3 As String, ByVal Low_String4 As String, ByVal Low_Html As Integer, ByVal Low_Number As Integer, ByVal High_String1 As String, ByVal High_String2 As String, ByVal High_String3 As String, ByVal High_String4 As String, ByVal High_Html As Integer, ByVal High_Number As Integer, ByVal ZID As Integer, ByVal Original_ServerID As Integer, ByVal Original_Name As String, ByVal Original_URL As String, ByVal Original_Comment As String, ByVal Original_Thousand As String, ByVal Original_Decimal As String, ByVal Original_conv As Boolean, ByVal Original_String1 As String, ByVal Original_String2 As String, ByVal Original_String3 As String, ByVal Original_String4 As String, ByVal Original_Html As Integer, ByVal Original_Number As Integer, ByVal Original_dd_String1 As String, ByVal Original_dd_String2 As String, ByVal Original_dd_String3 As String, ByVal Original_dd_String4 As String, ByVal Original_dd_Html As Integer, ByVal Original_dd_Number As Integer, ByVal Original_dm_String1 As String, ByVal Original_dm_String2 As String, ByVal Original_dm_String3 As String, ByVal Original_dm_String4 As String, ByVal Original_dm_Html As Integer, ByVal Original_dm_Number As Integer, ByVal Original_dy_String1 As String, ByVal Original_dy_String2 As String, ByVal Original_dy_String3 As String, ByVal Original_dy_String4 As String, ByVal Original_dy_Html As Integer, ByVal Original_dy_Number As Integer, ByVal Original_th_String1 As String, ByVal Original_th_String2 As String, ByVal Original_th_String3 As String, ByVal Original_th_String4 As String, ByVal Original_th_Html As Integer, ByVal Original_th_Number As Integer, ByVal Original_tm_String1 As String, ByVal Original_tm_String2 As String, ByVal Original_tm_String3 As String, ByVal Original_tm_String4 As String, ByVal Original_tm_Html As Integer, ByVal Original_tm_Number As Integer, ByVal Original_Vol_String1 As String, ByVal Original_Vol_String2 As String, ByVal Original_Vol_String3 As String, ByVal Original_Vol_String4 As String, ByVal Original_Vol_Html As Integer, ByVal Original_Vol_Number As Integer, ByVal Original_Open_String1 As String, ByVal Original_Open_String2 As String, ByVal Original_Open_String3 As String, ByVal Original_Open_String4 As String, ByVal Original_Open_Html As Integer, ByVal Original_Open_Number As Integer, ByVal Original_Close_String1 As String, ByVal Original_Close_String2 As String, ByVal Original_Close_String3 As String, ByVal Original_Close_String4 As String, ByVal Original_Close_Html As Integer, ByVal Original_Close_Number As Integer, ByVal Original_Low_String1 As String, ByVal Original_Low_String2 As String, ByVal Original_Low_String3 As String, ByVal Original_Low_String4 As String, ByVal Original_Low_Html As Integer, ByVal Original_Low_Number As Integer, ByVal Original_High_String1 As String, ByVal Original_High_String2 As String, ByVal Original_High_String3 As String, ByVal Original_High_String4 As String, ByVal Original_High_Html As Integer, ByVal Original_High_Number As Integer, ByVal Original_ZID As Integer, ByVal ServerID As Integer) As Integer
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Name,String)
            End If
            If (URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("URL")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(URL,String)
            End If
            If (Comment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Comment")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Comment,String)
            End If
            If (Thousand Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Thousand")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Thousand,String)
            End If
            If (_Decimal Is Nothing) Then
                Throw New Global.System.ArgumentNullException("_Decimal")
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(_Decimal,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(conv,Boolean)
            If (String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(String1,String)
            End If
            If (String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(String2,String)
            End If
            If (String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(String3,String)
            End If
            If (String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Number,Integer)
            If (dd_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dd_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(dd_String1,String)
            End If
            If (dd_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dd_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(dd_String2,String)
            End If
            If (dd_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dd_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(dd_String3,String)
            End If
            If (dd_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dd_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(dd_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(dd_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(dd_Number,Integer)
            If (dm_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dm_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(dm_String1,String)
            End If
            If (dm_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dm_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(dm_String2,String)
            End If
            If (dm_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dm_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(dm_String3,String)
            End If
            If (dm_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dm_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(dm_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(dm_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(dm_Number,Integer)
            If (dy_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dy_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(dy_String1,String)
            End If
            If (dy_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dy_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(dy_String2,String)
            End If
            If (dy_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dy_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(dy_String3,String)
            End If
            If (dy_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dy_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(dy_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(dy_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(dy_Number,Integer)
            If (th_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("th_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(th_String1,String)
            End If
            If (th_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("th_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(th_String2,String)
            End If
            If (th_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("th_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(th_String3,String)
            End If
            If (th_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("th_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(th_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(th_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(th_Number,Integer)
            If (tm_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("tm_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(tm_String1,String)
            End If
            If (tm_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("tm_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(tm_String2,String)
            End If
            If (tm_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("tm_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(tm_String3,String)
            End If
            If (tm_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("tm_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(tm_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(tm_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(tm_Number,Integer)
            If (Vol_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Vol_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Vol_String1,String)
            End If
            If (Vol_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Vol_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Vol_String2,String)
            End If
            If (Vol_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Vol_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Vol_String3,String)
            End If
            If (Vol_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Vol_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Vol_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Vol_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Vol_Number,Integer)
            If (Open_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Open_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Open_String1,String)
            End If
            If (Open_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Open_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Open_String2,String)
            End If
            If (Open_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Open_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Open_String3,String)
            End If
            If (Open_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Open_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Open_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Open_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Open_Number,Integer)
            If (Close_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Close_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Close_String1,String)
            End If
            If (Close_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Close_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Close_String2,String)
            End If
            If (Close_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Close_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Close_String3,String)
            End If
            If (Close_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Close_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Close_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(58).Value = CType(Close_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Close_Number,Integer)
            If (Low_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Low_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Low_String1,String)
            End If
            If (Low_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Low_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Low_String2,String)
            End If
            If (Low_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Low_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Low_String3,String)
            End If
            If (Low_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Low_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Low_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Low_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Low_Number,Integer)
            If (High_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("High_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(High_String1,String)
            End If
            If (High_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("High_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(High_String2,String)
            End If
            If (High_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("High_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(High_String3,String)
            End If
            If (High_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("High_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(High_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(70).Value = CType(High_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(71).Value = CType(High_Number,Integer)
            Me.Adapter.UpdateCommand.Parameters(72).Value = CType(ZID,Integer)
            Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_ServerID,Integer)
            If (Original_Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Name")
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_Name,String)
            End If
            If (Original_URL Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_URL")
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_URL,String)
            End If
            If (Original_Comment Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Comment")
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_Comment,String)
            End If
            If (Original_Thousand Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Thousand")
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Original_Thousand,String)
            End If
            If (Original_Decimal Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Decimal")
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_Decimal,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(84).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(85).Value = CType(Original_conv,Boolean)
            If (Original_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(Original_String1,String)
            End If
            If (Original_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(Original_String2,String)
            End If
            If (Original_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(Original_String3,String)
            End If
            If (Original_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(Original_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(94).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(95).Value = CType(Original_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(96).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(97).Value = CType(Original_Number,Integer)
            If (Original_dd_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_dd_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(Original_dd_String1,String)
            End If
            If (Original_dd_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_dd_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(Original_dd_String2,String)
            End If
            If (Original_dd_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_dd_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(Original_dd_String3,String)
            End If
            If (Original_dd_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_dd_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(Original_dd_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(106).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(107).Value = CType(Original_dd_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(108).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(109).Value = CType(Original_dd_Number,Integer)
            If (Original_dm_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_dm_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(Original_dm_String1,String)
            End If
            If (Original_dm_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_dm_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(Original_dm_String2,String)
            End If
            If (Original_dm_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_dm_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(Original_dm_String3,String)
            End If
            If (Original_dm_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_dm_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(Original_dm_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(118).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(119).Value = CType(Original_dm_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(120).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(121).Value = CType(Original_dm_Number,Integer)
            If (Original_dy_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_dy_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(Original_dy_String1,String)
            End If
            If (Original_dy_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_dy_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(Original_dy_String2,String)
            End If
            If (Original_dy_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_dy_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(Original_dy_String3,String)
            End If
            If (Original_dy_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_dy_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(Original_dy_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(130).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(131).Value = CType(Original_dy_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(132).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(133).Value = CType(Original_dy_Number,Integer)
            If (Original_th_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_th_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(Original_th_String1,String)
            End If
            If (Original_th_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_th_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(Original_th_String2,String)
            End If
            If (Original_th_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_th_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(Original_th_String3,String)
            End If
            If (Original_th_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_th_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(Original_th_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(142).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(143).Value = CType(Original_th_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(144).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(145).Value = CType(Original_th_Number,Integer)
            If (Original_tm_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_tm_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(Original_tm_String1,String)
            End If
            If (Original_tm_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_tm_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(Original_tm_String2,String)
            End If
            If (Original_tm_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_tm_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(Original_tm_String3,String)
            End If
            If (Original_tm_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_tm_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(Original_tm_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(154).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(155).Value = CType(Original_tm_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(156).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(157).Value = CType(Original_tm_Number,Integer)
            If (Original_Vol_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Vol_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(Original_Vol_String1,String)
            End If
            If (Original_Vol_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Vol_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(Original_Vol_String2,String)
            End If
            If (Original_Vol_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Vol_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(162).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(Original_Vol_String3,String)
            End If
            If (Original_Vol_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Vol_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(164).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(Original_Vol_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(166).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(167).Value = CType(Original_Vol_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(168).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(169).Value = CType(Original_Vol_Number,Integer)
            If (Original_Open_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Open_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(170).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(Original_Open_String1,String)
            End If
            If (Original_Open_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Open_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(172).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(173).Value = CType(Original_Open_String2,String)
            End If
            If (Original_Open_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Open_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(174).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(175).Value = CType(Original_Open_String3,String)
            End If
            If (Original_Open_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Open_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(176).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(177).Value = CType(Original_Open_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(178).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(179).Value = CType(Original_Open_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(180).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(181).Value = CType(Original_Open_Number,Integer)
            If (Original_Close_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Close_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(182).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(Original_Close_String1,String)
            End If
            If (Original_Close_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Close_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(184).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(Original_Close_String2,String)
            End If
            If (Original_Close_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Close_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(186).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(187).Value = CType(Original_Close_String3,String)
            End If
            If (Original_Close_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Close_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(188).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(189).Value = CType(Original_Close_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(190).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(191).Value = CType(Original_Close_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(192).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(193).Value = CType(Original_Close_Number,Integer)
            If (Original_Low_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Low_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(194).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(195).Value = CType(Original_Low_String1,String)
            End If
            If (Original_Low_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Low_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(196).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(197).Value = CType(Original_Low_String2,String)
            End If
            If (Original_Low_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Low_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(198).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(199).Value = CType(Original_Low_String3,String)
            End If
            If (Original_Low_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Low_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(200).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(201).Value = CType(Original_Low_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(202).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(203).Value = CType(Original_Low_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(204).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(205).Value = CType(Original_Low_Number,Integer)
            If (Original_High_String1 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_High_String1")
            Else
                Me.Adapter.UpdateCommand.Parameters(206).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(207).Value = CType(Original_High_String1,String)
            End If
            If (Original_High_String2 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_High_String2")
            Else
                Me.Adapter.UpdateCommand.Parameters(208).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(209).Value = CType(Original_High_String2,String)
            End If
            If (Original_High_String3 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_High_String3")
            Else
                Me.Adapter.UpdateCommand.Parameters(210).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(211).Value = CType(Original_High_String3,String)
            End If
            If (Original_High_String4 Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_High_String4")
            Else
                Me.Adapter.UpdateCommand.Parameters(212).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(213).Value = CType(Original_High_String4,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(214).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(215).Value = CType(Original_High_Html,Integer)
            Me.Adapter.UpdateCommand.Parameters(216).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(217).Value = CType(Original_High_Number,Integer)
            Me.Adapter.UpdateCommand.Parameters(218).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(219).Value = CType(Original_ZID,Integer)
            Me.Adapter.UpdateCommand.Parameters(220).Value = CType(ServerID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
