' Collects hardware and OS identifiers through WMI into module fields, builds an identifier string
' and an OS level from them, and checks entered codes against digit rules. Get_WMI must run first,
' because SikiSet reads the SK_ fields it fills. SikiSet sets OS_Level, which VolSet then reads to
' pick the volume-control commands. SikiSet writes the result to DemSet as two digit groups joined
' by a hyphen. wakuwaku1 and wakuwaku2 validate a pair of 20-character strings by recomputing
' checksum digits; they differ in the required prefix and in where some divisors come from.
Imports System.Management

Module A_wmi
    '基本Wmi（CPUシリ、盤シリ等）
    Public SK_DiskSize, SK_DiskSerial, SK_Pname, SK_Pid, SK_BoadPrd, SK_BoadVer, SK_OSVER, SK_OSSerial, SK_OSInstDate As Object
    Public CK_Ositch1, CK_Ositch2 As String

    Public SK_Model, SK_Memry, SK_CID1, SK_CID2 As Object 'パソコン製造元
    ''' <summary>
    ''' Set by SikiSet to a value from 1 to 5 and read by VolSet; it is 0 before SikiSet runs.
    ''' </summary>
    Public OS_Level As Integer
    Public strComputerName, strManufacturer, strSystemType, strTPM, uxux5 As String
    ''' <summary>
    ''' SikiSet fills CL2(1) to CL2(8) and CL1(1) to CL1(3), then joins them into DemSet.
    ''' </summary>
    Public CL1(25), CL2(25) As String

    ''' <summary>
    ''' Runs six WMI queries in sequence, and each query copies selected properties into the module
    ''' fields.
    ''' </summary>
    Public Sub Get_WMI()

        Dim I As Int16
        Dim WMI_NAME As String
        Dim wmiObject As ManagementObject
        Dim wmiObjectCollection As ManagementObjectCollection

        Dim wmiObj As New ManagementObjectSearcher
        Dim wmiObj1 As New ManagementObjectSearcher
        Dim wmiObj2 As New ManagementObjectSearcher
        Dim wmiObj3 As New ManagementObjectSearcher
        Dim wmiObj4 As New ManagementObjectSearcher
        Dim wmiObj5 As New ManagementObjectSearcher

        'OSデータの照会クエリを作成
        On Error GoTo Wmierror
        ' From here on, any exception jumps to Wmierror. WMI_NAME is set before each query so the
        ' handler knows which section was running.
        wmiObj.Query.QueryString = "SELECT * FROM Win32_OperatingSystem"
        WMI_NAME = "OperatingSystem"
        wmiObjectCollection = wmiObj.Get
        ' If a class returns several instances, the fields end up holding the last one enumerated.
        For Each wmiObject In wmiObjectCollection
            strComputerName = wmiObject.Item("csname").ToString
            SK_OSVER = wmiObject.Item("caption").ToString
            SK_OSSerial = wmiObject.Item("serialnumber").ToString
            SK_OSInstDate = wmiObject.Item("installdate").ToString
            CK_Ositch1 = wmiObject.Item("systemdirectory").ToString
            CK_Ositch2 = wmiObject.Item("windowsdirectory").ToString
        Next
        'DISKデータの照会クエリを作成
        wmiObj1.Query.QueryString = "Select * from Win32_LogicalDisk"
        WMI_NAME = "LogicalDisk"
        wmiObjectCollection = wmiObj1.Get
        For Each wmiObject In wmiObjectCollection
            SK_DiskSize = wmiObject.Item("size").ToString
            SK_DiskSerial = wmiObject.Item("volumeserialnumber").ToString
            I = I + 1
            If I >= 1 Then Exit For
        Next
        'Processorのクエリを作成
        wmiObj2.Query.QueryString = "Select * from Win32_Processor"
        WMI_NAME = "Processor"
        wmiObjectCollection = wmiObj2.Get
        For Each wmiObject In wmiObjectCollection
            SK_Pname = wmiObject.Item("name").ToString
            SK_Pid = wmiObject.Item("ProcessorId").ToString
            I = I + 1
            If I >= 1 Then Exit For
        Next
        'マザーボードのクエリを作成
        wmiObj3.Query.QueryString = "Select * from Win32_BaseBoard"
        WMI_NAME = "BaseBoard"
        wmiObjectCollection = wmiObj3.Get
        For Each wmiObject In wmiObjectCollection
            SK_BoadPrd = wmiObject.Item("Product").ToString
            SK_BoadVer = wmiObject.Item("Version").ToString
        Next
        'CIDのクエリを作成
        wmiObj4.Query.QueryString = "Select * from Win32_ComputerSystemProduct"
        WMI_NAME = "ComputerSystemProduct"
        wmiObjectCollection = wmiObj4.Get
        For Each wmiObject In wmiObjectCollection
            SK_CID1 = wmiObject.Item("IdentifyingNumber").ToString
            SK_CID2 = wmiObject.Item("UUID").ToString
        Next
        'ノートパソコンの製造元
        wmiObj5.Query.QueryString = "SELECT * FROM Win32_ComputerSystem"
        WMI_NAME = "ComputerSystem"
        wmiObjectCollection = wmiObj5.Get
        For Each wmiObject In wmiObjectCollection
            strManufacturer = wmiObject.Item("manufacturer").ToString
            SK_Model = wmiObject.Item("model").ToString
            SK_Memry = wmiObject.Item("TotalPhysicalMemory").ToString
        Next
        Exit Sub

' Appends the name of the section that failed to WmiReadST, one name per line, for example
' "LogicalDisk". A property that comes back as Nothing also lands here through its ToString call.
' Resume Next continues with the statement after the failing one, so the remaining properties and
' queries are still attempted.
Wmierror:

        If WmiReadST = "" Then
            WmiReadST = WMI_NAME
        Else
            WmiReadST = WmiReadST & ControlChars.NewLine & WMI_NAME
        End If
        Resume Next

    End Sub

    Public Function VolSet() As Boolean
        ' Level 1 (XP) uses the switches of the older mixer program.
        If OS_Level = 1 Then
            'XP/WIN7用スピーカー表示
            VolSndNam = "\windows\system32\sndvol32.exe /s"
            'WIN7用ボリュームコントロール
            VolCtlNam = "\windows\system32\sndvol32.exe /r"
        End If
        ' This covers levels 2 to 5, including the level-5 fallback. An OS_Level of 0, when
        ' SikiSet has not run, leaves both command strings untouched. The function always returns
        ' True.
        If OS_Level >= 2 Then
            'Vi用スピーカー表示
            VolSndNam = "\windows\system32\sndvol.exe"
            'Vi用ボリュームコントロール
            VolCtlNam = "\windows\system32\CONTROL.EXE mmsys.cpl,,1"
        End If
        Return True
    End Function

    ''' <summary>
    ''' Derives the OS level and the digit groups of DemSet from the fields Get_WMI filled. It
    ''' returns False, leaving DemSet unchanged, only when the OS-serial checksum ends in 00.
    ''' </summary>
    Public Function SikiSet() As Boolean
        'Kとコドを作成
        Dim SKST1 As String = "DiskSize:" & SK_DiskSize & ControlChars.NewLine
        Dim SKST2 As String = "DiskSerial:" & SK_DiskSerial & ControlChars.NewLine
        Dim SKST3 As String = "Pname:" & SK_Pname & ControlChars.NewLine
        Dim SKST4 As String = "Pid:" & SK_Pid & ControlChars.NewLine
        Dim SKST5 As String = "BoadPrd:" & SK_BoadPrd & ControlChars.NewLine
        Dim SKST6 As String = "BoadVer:" & SK_BoadVer & ControlChars.NewLine
        Dim SKST7 As String = "OSVER:" & SK_OSVER & ControlChars.NewLine
        Dim SKST8 As String = "OSInstDate:" & SK_OSInstDate & ControlChars.NewLine
        Dim SKST9 As String = "Ositch1:" & CK_Ositch1 & ControlChars.NewLine
        Dim SKSTA As String = "Ositch2:" & CK_Ositch2 & ControlChars.NewLine
        Dim SKSTB As String = "Model:" & SK_Model & ControlChars.NewLine
        Dim SKSTC As String = "Memry:" & SK_Memry & ControlChars.NewLine
        Dim SKSTD As String = "CID1:" & SK_CID1 & ControlChars.NewLine
        Dim SKSTE As String = "CID2:" & SK_CID2 & ControlChars.NewLine
        Dim SKST0 As String = "Serial:" & SK_OSSerial

        ' The tests run in order, and each sets both OS_Level and the two-digit OS code in CL2(1).
        ' A caption containing "Windows 11" does not contain "Windows 10", so none of the captions
        ' tested here matches two branches.
        If InStr(SK_OSVER, "Windows XP") > 0 Then
            OS_Level = 1
            CL2(1) = "31"
        End If
        If InStr(SK_OSVER, "Windows Vi") > 0 Then
            OS_Level = 2
            CL2(1) = "32"
        End If
        If InStr(SK_OSVER, "Windows 7") > 0 Then
            OS_Level = 3
            CL2(1) = "33"
        End If
        If InStr(SK_OSVER, "Windows 8") > 0 Then
            OS_Level = 4
            CL2(1) = "34"
        End If
        If InStr(SK_OSVER, "Windows 10") > 0 Then
            OS_Level = 4
            CL2(1) = "35"
        End If
        If InStr(SK_OSVER, "Windows 11") > 0 Then
            OS_Level = 4
            CL2(1) = "36"
        End If
        ' Val of an empty CL2(1) is 0, so a caption that matched no test gets level 5 and code
        ' "37".
        If Val(CL2(1)) = 0 Then
            OS_Level = 5
            CL2(1) = "37"
        End If
        ' Keeps the last two characters of the disk size, left-padded. For example, "500105216000"
        ' gives "00", and an empty size also gives "00".
        CL2(2) = Right("00" & SK_DiskSize, 2)

        Dim I1 As Integer
        Dim D1 As Long
        D1 = 0
        ' Sums the character codes of the processor name.
        For I1 = 1 To Len(SK_Pname)
            D1 = D1 + Asc(Mid(SK_Pname, I1, 1))
        Next
        ' Str puts a leading space before a positive number, which Trim removes. The padding keeps
        ' two characters even for small sums. For example, "AB" gives 65+66=131, which becomes
        ' "31", and a sum of 7 becomes "07".
        CL2(3) = Right("0000" & Trim(Str(D1)), 2)
        D1 = 0
        For I1 = 1 To Len(SK_Model)
            D1 = D1 + Asc(Mid(SK_Model, I1, 1))
        Next
        CL2(4) = Right("0000" & Trim(Str(D1)), 2)
        D1 = 0
        For I1 = 1 To Len(SK_Memry)
            D1 = D1 + Asc(Mid(SK_Memry, I1, 1))
        Next
        CL2(5) = Right("0000" & Trim(Str(D1)), 2)

        D1 = 0
        For I1 = 1 To Len(SK_Pid)
            D1 = D1 + Asc(Mid(SK_Pid, I1, 1))
        Next
        CL2(6) = Right("0000" & Trim(Str(D1)), 2)

        D1 = 0
        For I1 = 1 To Len(SK_OSSerial)
            D1 = D1 + Asc(Mid(SK_OSSerial, I1, 1))
        Next
        CL2(7) = Right("0000" & Trim(Str(D1)), 2)
        ' An OS serial whose code sum is a multiple of 100, including an empty serial (sum 0),
        ' stops the build here.
        If CL2(7) = "00" Then Return False
        D1 = 0
        For I1 = 1 To Len(SK_BoadPrd)
            D1 = D1 + Asc(Mid(SK_BoadPrd, I1, 1))
        Next
        CL2(8) = Right("0000" & Trim(Str(D1)), 2)

        ' Takes the last character of the volume serial. Val turns a hex letter such as "F" into
        ' 0, so this digit is then "0"; an empty serial uses the "0" pad.
        CL1(1) = Trim(Str(Val(Right("0" & SK_DiskSerial, 1))))
        D1 = 0
        For I1 = 1 To Len(SK_Pid)
            D1 = D1 + Asc(Mid(SK_Pid, I1, 1))
        Next
        ' Repeats the processor-ID sum used for CL2(6), but keeps only its last digit.
        CL1(2) = Right("0000" & Trim(Str(D1)), 1)

        D1 = 0
        For I1 = 1 To Len(SK_CID1)
            D1 = D1 + Asc(Mid(SK_CID1, I1, 1))
        Next
        CL1(3) = Right("0000" & Trim(Str(D1)), 1)

        ' The layout is 12 digits (six pairs), a hyphen, then 7 digits (two pairs and three single
        ' digits). For example: 35 00 31 ... - 47 12 0 8 3.
        DemSet = CL2(1) & CL2(2) & CL2(3) & CL2(4) & CL2(5) & CL2(6) & "-" & CL2(7) & CL2(8) & CL1(1) & CL1(2) & CL1(3)
        Return True
    End Function

    Public Function MLCHEK1(n1 As Integer, n2 As Integer) As Boolean
        ' Returns False when n1 equals n2 Mod 6, for example n1=2 with n2=14, and True otherwise.
        If n1 = n2 Mod 6 Then Return False Else Return True
    End Function

    Public Function MlCal2009(s17 As Integer, s7 As Integer, d9 As Integer, d11 As Integer, d15 As Integer, d17 As Integer) As Boolean
        ' One more check digit: True rejects.
        Return s17 <> (s7 + d9 + d11 + d15 + d17) Mod 10
    End Function

    ''' <summary>
    ''' D holds the digits of D1 and S the digits of D2, indexed by character position; position 13
    ''' is skipped in both. The function is True only if every recomputed check digit in D2 matches.
    ''' </summary>
    Public Function wakuwaku1(D1 As String, D2 As String, d3 As String) As Boolean
        Dim D%(20), S%(20), ZFG1%, KETAS1%, KOD1%(20), Y$(22)
        Dim J1 As Short
        wakuwaku1 = False
        ' All three strings must be exactly 20 characters long. d3 is only length-checked in this
        ' function.
        If Len(D1) <> 20 Or Len(D2) <> 20 Or Len(d3) <> 20 Then Exit Function
        For J1 = 1 To 12
            ' Val of a non-digit character gives 0, so letters count as zero in every sum below.
            D%(J1) = Val(Mid(D1, J1, 1))
        Next
        ' D(1) is forced to 1 whatever D1 starts with; the string "1" converts to the integer 1.
        D%(1) = "1" '１ポジョン障害
        Y$(1) = Mid(D2, 1, 1)
        Y$(2) = Mid(D2, 2, 1)
        For J1 = 3 To 12
            S%(J1) = Val(Mid(D2, J1, 1))
        Next
        Y$(13) = Mid(D2, 13, 1)
        For J1 = 14 To 20
            D%(J1) = Val(Mid(D1, J1, 1))
            S%(J1) = Val(Mid(D2, J1, 1))
        Next
        ' KOD1(1) and KOD1(2) are zeroed by the next line, and KOD1(11) - KOD1(15) is 0, so these
        ' terms add nothing to the sums below.
        KOD1(0) = 8 : KOD1(6) = 3 : KOD1(8) = 2 : KOD1(10) = 6
        For J1 = 1 To 5 : KOD1(J1) = 0 : Next
        KOD1(11) = 5 : KOD1(15) = 5
frmwk01:
        ' If D2 starts with "SJ", the loop counts 11 passes and ZFG1 passes the test below. Any
        ' other prefix sets Y(13) to "x" and jumps to frmwk20, where that "x" leads to frmwk90 and
        ' a result of False.
        For KETAS1 = 0 To 10 '対戦１検索
            If Y$(1) = "S" Then
                If Y$(2) = "J" Then ZFG1 = ZFG1 + 1 Else Y$(13) = "x" : GoTo frmwk20
            Else
                Y$(13) = "x" : GoTo frmwk20
            End If
        Next
        If ZFG1 <= 1 Then GoTo frmwk01
        '                        1000; siyaku.frm 2010.10.5 と同じ
        ' 連番１６（１桁固定）
        If S%(4) <> (D%(1) + D%(2) + D%(3) + D%(16) + KOD1(1)) Mod 9 Then GoTo frmwk90
        ' 連番２８（２桁固定）
        If S%(5) <> (D%(4) + D%(5) + D%(6) + D%(17)) Mod 7 Then GoTo frmwk90
        ' 連番３３（３桁固定）
        If S%(6) <> (KOD1(2) + S%(3) + D%(6) + D%(18)) Mod 6 Then GoTo frmwk90
        ' 連番４８５（２桁固定）
        If S%(7) <> (S%(3) + D%(3) + D%(4) + D%(5) + D%(6) + D%(7)) Mod 10 Then GoTo frmwk90
        ' 連番５６（１桁固定）
        If S%(8) <> (S%(3) + D%(3) + D%(5)) Mod 3 Then GoTo frmwk90
        ' 連番６６（１桁固定）
        If S%(9) <> (S%(3) + D%(4) + D%(6) + KOD1(11) - KOD1(15)) Mod 6 Then GoTo frmwk90
        ' 連番７７（１桁固定）
        If S%(10) <> (D%(14) + D%(15)) Mod 4 Then GoTo frmwk90
        ' 連番８９（１桁固定）
        If S%(11) <> (D%(9) + D%(11)) Mod 8 Then GoTo frmwk90
        ' 連番９６（２桁固定）
        If S%(12) <> (S%(9) + D%(10) + D%(12)) Mod 3 Then GoTo frmwk90
frmwk20:
        ' 連番１２６（３桁固定）
        If Y$(13) <> "-" Then GoTo frmwk90
        ' The results of Mod 9 run from 0 to 8, so setting S(20) to 10 or 11 makes the S(20) check
        ' below fail. These branches therefore also end in False.
        If S%(14) <> (D%(8) + D%(9) + D%(10)) Mod 5 Then
            S%(20) = 10
        ElseIf S%(15) <> (S%(7) + D%(14)) Mod 9 Then
            S%(20) = 11
        ElseIf S%(16) <> (S%(8) + D%(15)) Mod 5 Then
            GoTo frmwk90
        ElseIf MlCal2009(S%(17), S%(7), D%(9), D%(11), D%(15), D%(17)) Then
            GoTo frmwk90
        Else
            KOD1(3) = KOD1(1) + KOD1(9)
            If S%(19) <> (D%(14) + D%(19) + S%(3)) Mod 9 Then GoTo frmwk90
            ' MIXPRG is called only on the branch where S(14) through S(19) all matched.
            MIXPRG()
        End If
        ' 連番２２６６（２桁固定）
        If S%(20) <> (D%(14) + D%(20) + S%(3)) Mod 9 Then GoTo frmwk90
        ' 連番１８８４８８（３桁固定）
        If S%(18) <> (S%(8) + D%(10) + D%(12) + D%(14) + D%(16) + D%(18)) Mod 10 Then
            wakuwaku1 = False
        Else
            wakuwaku1 = True
            Exit Function
        End If
' Every failed check jumps here, and the function returns the False it was given at the start.
frmwk90:

    End Function


    ''' <summary>
    ''' Follows the same checks as wakuwaku1, except that D2 must start with "SP", D(1) keeps its
    ''' own digit, and seven of the bases come from the digits of uxux5.
    ''' </summary>
    Public Function wakuwaku2(D1 As String, D2 As String, d3 As String) As Boolean
        Dim D%(20), S%(20), ZFG1%, KETAS1%, KOD1%(20), Y$(22), W$, BCDS1%(8)
        Dim J1 As Short
        wakuwaku2 = False
        ' ３２１５２１ 
        W$ = Trim(Str(uxux5))
        BCDS1%(1) = Mid(W$, 1, 1)
        BCDS1%(2) = Mid(W$, 2, 1)
        BCDS1%(3) = Mid(W$, 3, 1)
        BCDS1%(4) = Mid(W$, 4, 1)
        BCDS1%(5) = Mid(W$, 5, 1)
        BCDS1%(6) = Mid(W$, 6, 1)
        BCDS1%(7) = Mid(W$, 7, 1)
        BCDS1%(8) = Mid(W$, 8, 1)

        If Len(D1) <> 20 Or Len(D2) <> 20 Or Len(d3) <> 20 Then Exit Function
        For J1 = 1 To 12
            D%(J1) = Val(Mid(D1, J1, 1))
        Next
        Y$(1) = Mid(D2, 1, 1)
        Y$(2) = Mid(D2, 2, 1)
        For J1 = 3 To 12
            S%(J1) = Val(Mid(D2, J1, 1))
        Next
        Y$(13) = Mid(D2, 13, 1)
        For J1 = 14 To 20
            D%(J1) = Val(Mid(D1, J1, 1))
            S%(J1) = Val(Mid(D2, J1, 1))
        Next
        KOD1(0) = 8 : KOD1(6) = 3 : KOD1(8) = 2 : KOD1(10) = 6
        For J1 = 1 To 5 : KOD1(J1) = 0 : Next
        KOD1(11) = 5 : KOD1(15) = 5
frmwk01:
        For KETAS1 = 0 To 10 '対戦１検索
            If Y$(1) = "S" Then
                ' The accepted second character here is "P", where wakuwaku1 accepts "J".
                If Y$(2) = "P" Then ZFG1 = ZFG1 + 1 Else Y$(13) = "x" : GoTo frmwk20
            Else
                Y$(13) = "x" : GoTo frmwk20
            End If
        Next
        If ZFG1 <= 1 Then GoTo frmwk01
        '                        1000; siyaku.frm 2010.10.5 と同じ
        ' 連番１６（１桁固定）
        If S%(4) <> (D%(1) + D%(2) + D%(3) + D%(16) + KOD1(1)) Mod BCDS1%(1) Then GoTo frmwk90
        ' 連番２８（２桁固定）
        If S%(5) <> (D%(4) + D%(5) + D%(6) + D%(17)) Mod BCDS1%(2) Then GoTo frmwk90
        ' 連番３３（３桁固定）
        If S%(6) <> (KOD1(2) + S%(3) + D%(6) + D%(18)) Mod BCDS1%(3) Then GoTo frmwk90
        ' 連番４８５（２桁固定）
        If S%(7) <> (S%(3) + D%(3) + D%(4) + D%(5) + D%(6) + D%(7)) Mod 10 Then GoTo frmwk90
        ' 連番５６（１桁固定）
        If S%(8) <> (S%(3) + D%(3) + D%(5)) Mod BCDS1%(4) Then GoTo frmwk90
        ' 連番６６（１桁固定）
        If S%(9) <> (S%(3) + D%(4) + D%(6) + KOD1(11) - KOD1(15)) Mod BCDS1%(5) Then GoTo frmwk90
        ' 連番７７（１桁固定）
        If S%(10) <> (D%(14) + D%(15)) Mod BCDS1%(6) Then GoTo frmwk90
        ' 連番８９（１桁固定）
        If S%(11) <> (D%(9) + D%(11)) Mod BCDS1%(7) Then GoTo frmwk90
        ' 連番９６（２桁固定）
        If S%(12) <> (S%(9) + D%(10) + D%(12)) Mod BCDS1%(8) Then GoTo frmwk90
frmwk20:
        ' 連番１２６（３桁固定）
        If Y$(13) <> "-" Then GoTo frmwk90
        If S%(14) <> (D%(8) + D%(9) + D%(10)) Mod 5 Then
            S%(20) = 10
        ElseIf S%(15) <> (S%(7) + D%(14)) Mod 9 Then
            S%(20) = 11
        ElseIf S%(16) <> (S%(8) + D%(15)) Mod 5 Then
            GoTo frmwk90
        ElseIf MlCal2009(S%(17), S%(7), D%(9), D%(11), D%(15), D%(17)) Then
            GoTo frmwk90
        Else
            KOD1(3) = KOD1(1) + KOD1(9)
            If S%(19) <> (D%(14) + D%(19) + S%(3)) Mod 9 Then GoTo frmwk90
            MIXPRG()
        End If
        ' 連番２２６６（２桁固定）
        If S%(20) <> (D%(14) + D%(20) + S%(3)) Mod 9 Then GoTo frmwk90
        ' 連番１８８４８８（３桁固定）
        If S%(18) <> (S%(8) + D%(10) + D%(12) + D%(14) + D%(16) + D%(18)) Mod 10 Then
            wakuwaku2 = False
        Else
            wakuwaku2 = True
            Exit Function
        End If
frmwk90:
    End Function

    ''' <summary>
    ''' Cuts s at the first occurrence of eos, which defaults to the null character. For example,
    ''' "ABC" &amp; vbNullChar &amp; "xy" gives "ABC"; a string without eos is returned unchanged.
    ''' </summary>
    Function GetString(ByVal s As String, Optional ByVal eos As String = vbNullChar) As String

        Dim pos As Long = InStr(s, eos)
        If pos >= 1 Then
            Return Left(s, pos - 1)
        End If
        Return s

    End Function


    ''' <summary>
    ''' Uses only local variables, so it changes no module field. Because ZUL1 is set to 1 before
    ''' the test on it, control goes straight to mixprg90, where KBFG still holds its default False.
    ''' </summary>
    Private Sub MIXPRG()
        Dim D(10), S(10), KOD1(10) As Integer
        Dim ABC, ABCH, CBA, CBAH, BBB, BBBL, BBBH, ZUL, ZUL1, ZUL2 As Integer
        Dim ABC2, CBA2, BBBBB, MSGR As Long
        Dim KBFG As Boolean
        ZUL = 1 : ZUL1 = 1
        If ZUL1 = 1 Then GoTo mixprg90
        For BBB = 0 To 10
            Select Case ZUL
                Case 0
                    If ABC < ABCH Then
                        If D(BBB) <= S(BBB) Then KOD1(BBB) = 0
                        Exit For
                    End If
                Case 1
                    If ABC < ABCH Then
                        If D(BBB) <= S(BBB) Then KOD1(BBB) = 0
                        Exit For
                    End If
            End Select
        Next
        If KBFG = False Then
            If CBA >= CBAH Then
                For BBB = 10 To 0 Step -1
                    If D(BBB) > S(BBB) Then
                        If BBBL <= BBBH Then ZUL2 = 0
                        GoTo mixprg90
                    End If
                Next
                MSGR = MsgBox("不明ロジック。処理を終了します。")
                Exit Sub
            End If
            If BBBBB = Asc("b") Then ABC2 = CBA2
        End If
mixprg90:
        If KBFG = True Then BBBBB = Asc("a")
    End Sub

End Module
