Imports PdfiumViewer
Imports System.Drawing.Printing
Imports MigraDoc.Rendering
Imports MigraDoc.DocumentObjectModel
Imports MigraDoc.RtfRendering
Imports MigraDoc.RtfRendering.Settings
Imports MigraDoc.DocumentObjectModel.Styles
Imports System.IO
Imports System
Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization
Imports System.Windows.Forms.Control
Imports System.Drawing
Imports System.Math
Imports MigraDoc
Imports MigraDoc.Rendering.ChartMapper
Imports MigraDoc.DocumentObjectModel.Tables
Imports System.Drawing.Imaging
Imports System.Windows.Forms

Partial Module Module1

    Function OpenCMDLineInput(s As String) As Integer
        Dim BrV2 As New V_Slab_Data
        Dim BrV3 As New V_Slab_30_Data
        Dim BrV4 As New V_Slab_40_Data
        Dim BrV5 As New V_Slab_5_Data
        Dim version As String
        Dim i As Integer
        Dim str As String
        Dim maj As Integer
        Dim min As Integer
        Dim TempSV(21) As SpecialVehicle
        Dim TempSupport(11) As CapData
        Dim fs As FileStream = Nothing

        Try
            If My.Computer.FileSystem.FileExists(s) Then
                fs = New FileStream(s, FileMode.Open, FileAccess.Read)
                Dim Formatter As New BinaryFormatter With {.Binder = New ProjectFileBinder}

                'First 6 chars need to be V_Slab
                str = ""
                For i = 0 To 5
                    str = str & CStr(CChar(Formatter.Deserialize(fs)))
                Next
                If str <> "V_Slab" Then
                    OpenCMDLineInput = 4
                    Exit Function
                End If

                maj = Formatter.Deserialize(fs)
                min = Formatter.Deserialize(fs)
                If maj = 2 And min = 0 Then
                    BrV2 = Formatter.Deserialize(fs)
                    Convert_20_Data(BrV2)   'Convert from version 2 to version 5

                    'Version 2 strengths are converted as OpenVSlab does.
                    For i = 1 To Br.SVnum
                        TempSV(i) = Formatter.Deserialize(fs)
                        If TempSV(i).strength = 1 Then TempSV(i).strength = 0 Else TempSV(i).strength = 8
                    Next

                ElseIf maj = 3 And min = 0 Then
                    BrV3 = Formatter.Deserialize(fs)
                    Convert_30_Data(BrV3)   'Convert from version 3 to version 5
                    If Br.SVnum <> 0 Then
                        For i = 1 To Br.SVnum
                            TempSV(i) = Formatter.Deserialize(fs)
                        Next
                    End If

                ElseIf maj = 4 And min = 0 Then
                    BrV4 = Formatter.Deserialize(fs)
                    Convert_40_Data(BrV4)
                    If Br.SVnum <> 0 Then
                        For i = 1 To Br.SVnum
                            TempSV(i) = Formatter.Deserialize(fs)
                        Next
                    End If

                ElseIf maj = 5 And min = 0 Then
                    BrV5 = Formatter.Deserialize(fs)
                    Br = BrV5           'Load version 5.0 file
                    If Br.SVnum <> 0 Then
                        For i = 1 To Br.SVnum
                            TempSV(i) = Formatter.Deserialize(fs)
                        Next
                    End If

                Else
                    OpenCMDLineInput = 5
                    Exit Function

                End If

                For i = 1 To Br.nspans + 1
                    TempSupport(i) = Formatter.Deserialize(fs)
                Next
                fs.Close()
                fs = Nothing
                Formatter = Nothing

                If Br.SVnum <> 0 Then
                    For i = 1 To Br.SVnum
                        SV(i) = TempSV(i)
                    Next
                End If

                For i = 1 To Br.nspans + 1
                    Support(i) = TempSupport(i)
                Next

                My.Settings.SavePath = Path.GetDirectoryName(s)
                SaveFile = Path.GetFileName(s)
            Else
                OpenCMDLineInput = 2
                Exit Function
            End If

        Catch
            OpenCMDLineInput = 0
            Exit Function
        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try
        OpenCMDLineInput = 1
    End Function

    Function OLD___GetBB_Ld(bar As Integer, Bspa As Single) As Single
        Dim cf As Single = 1
        Dim ccss As Single
        Dim mod1 As Single
        Dim ld As Single

        If Br.EpoxyBottom Then
            If Br.lcc < 3 * bardia(bar) Or Bspa < 6 * bardia(bar) Then
                cf = 1.5
            Else
                cf = 1.2
            End If
        End If

        ccss = Br.lcc + bardia(bar) / 2
        If ccss > Bspa / 2 Then ccss = Bspa / 2

        mod1 = bardia(bar) / ccss
        If mod1 > 1 Then
            mod1 = 1
        ElseIf mod1 < 0.4 Then
            mod1 = 0.4
        End If

        ld = 2.4 * bardia(bar) * (Br.Fy / Sqrt(Br.Fc)) * mod1 * cf / 12
        If ld < 1 Then ld = 1
        Return ld

    End Function

    Function OLD___GetTB_Ld(bar As Integer, Bspa As Single) As Single
        Dim cf As Single = 1
        Dim ccss As Single
        Dim mod1 As Single
        Dim ld As Single

        If Br.EpoxyTop Then
            If Br.ucc < 3 * bardia(bar) Or Bspa < 6 * bardia(bar) Then
                cf = 1.5
            Else
                cf = 1.2
            End If
            cf = 1.3 * cf
        Else
            cf = 1.3
        End If

        If cf > 1.7 Then cf = 1.7

        ccss = Br.ucc + bardia(bar) / 2
        If ccss > Bspa / 2 Then ccss = Bspa / 2

        mod1 = bardia(bar) / ccss
        If mod1 > 1 Then
            mod1 = 1
        ElseIf mod1 < 0.4 Then
            mod1 = 0.4
        End If

        ld = 2.4 * bardia(bar) * (Br.Fy / Sqrt(Br.Fc)) * mod1 * cf / 12
        If ld < 1 Then ld = 1
        Return ld

    End Function


    Function OLD___GetAsBBCut_I(i As Integer, x As Single) As Single
        Dim X1, X2 As Single            'distance transition from one bar to another or to terminating end
        Dim l1, l2 As Single            'distance of some A_s fully developed
        Dim X11 As Single               'distance to start of phase 1
        Dim X21 As Single               'distance to start of phase 2
        Dim y, y1, y2 As Single         'misc

        X11 = Br.ISBBcut(i).X1 + Br.ISBBcut(i).ext1     'locate X1
        X21 = X11 + Br.ISBBcut(i).Ld
        X2 = Br.ISBBcut(i).X2 - Br.ISBBcut(i).ext2      'Locate X2
        X1 = X2 - Br.ISBBcut(i).Ld

        If Br.ISBBcut(i).L - Br.ISBBcut(i).ext1 - Br.ISBBcut(i).ext2 < Br.ISBBcut(i).Ld Then
            OLD___GetAsBBCut_I = 0
        ElseIf x > X11 And x < X2 Then
            If X21 < X1 Then  'two phases
                If x < X21 Then 'first third, bar must be developed
                    OLD___GetAsBBCut_I = AsBar(Br.ISBBcut(i).Bar) * (x - X11) / (X21 - X11)
                ElseIf x < X1 Then  'middle of bar in tension

                    OLD___GetAsBBCut_I = AsBar(Br.ISBBcut(i).Bar)
                Else    'last third, bar length greater than .ld

                    OLD___GetAsBBCut_I = AsBar(Br.ISBBcut(i).Bar) * (1 - (x - X1) / (X2 - X1))
                End If
            Else    'three phases
                If x < X21 Then 'bar still developing
                    If x > X1 Then  'developing and terminating overlap, take the lesser
                        y = AsBar(Br.ISBBcut(i).Bar) * (x - X11) / (X21 - X11)
                        If y > AsBar(Br.ISBBcut(i).Bar) * (1 - (x - X1) / (X2 - X1)) Then
                            OLD___GetAsBBCut_I = AsBar(Br.ISBBcut(i).Bar) * (1 - (x - X1) / (X2 - X1))
                        Else
                            OLD___GetAsBBCut_I = y
                        End If
                    Else    'first third, bar must be developed
                        OLD___GetAsBBCut_I = AsBar(Br.ISBBcut(i).Bar) * (x - X11) / (X21 - X11)
                    End If
                Else    'last third
                    OLD___GetAsBBCut_I = AsBar(Br.ISBBcut(i).Bar) * (1 - (x - X1) / (X2 - X1))
                End If
            End If
        Else    'outside extents of bar
            y = 0
            OLD___GetAsBBCut_I = y
        End If

    End Function

    Function OLD___GetAsTBCut_I(i As Integer, x As Single) As Single
        Dim X1L, X2L As Single          'distance transition from one bar to another or to terminating end (left)
        Dim X1R, X2R As Single          'distance transition from one bar to another or to terminating end (right)
        Dim l1, l2 As Single            'distance of some A_s fully developed
        Dim X11L, X21L As Single        'distance to start of phase 1 (left)
        Dim X11R, X21R As Single        'distance to start of phase 2 (right)
        Dim y, y1, y2 As Single         'misc
        Dim BarL As Integer             'bar number to left of point
        Dim BarR As Integer             'bar number to right of point

        If i = 1 Then
            If Br.ISTBcut(i + 1).L - Br.ISTBcut(i + 1).ext1 - Br.ISTBcut(i + 1).ext2 < Br.ISTBcut(i + 1).Ld Then
                OLD___GetAsTBCut_I = 0
                Exit Function
            End If
            X11L = Br.ISTBcut(i + 1).X1 + Br.ISTBcut(i + 1).ext1
            X21L = X11L + Br.ISTBcut(i + 1).Ld
            X2L = Br.l(i) + Br.ISTBcut(i + 1).X2 - Br.ISTBcut(i + 1).ext2   'Locate X2
            X1L = X2L - Br.ISTBcut(i + 1).Ld
            BarL = Br.ISTBcut(i + 1).Bar
            BarR = 0
        ElseIf i = Br.nspans Then
            If Br.ISTBcut(i).L - Br.ISTBcut(i).ext1 - Br.ISTBcut(i).ext2 < Br.ISTBcut(i).Ld Then
                OLD___GetAsTBCut_I = 0
                Exit Function
            End If
            X11L = Br.ISTBcut(i).X1 - Br.l(i - 1) + Br.ISTBcut(i).ext1      'locate X1
            X21L = X11L + Br.ISTBcut(i).Ld
            X2L = Br.ISTBcut(i).X2 - Br.ISTBcut(i).ext2     'Locate X2
            X1L = X2L - Br.ISTBcut(i).Ld
            BarL = Br.ISTBcut(i).Bar
            BarR = 0
        Else
            If Br.ISTBcut(i).L - Br.ISTBcut(i).ext1 - Br.ISTBcut(i).ext2 < Br.ISTBcut(i).Ld Or
                Br.ISTBcut(i + 1).L - Br.ISTBcut(i + 1).ext1 - Br.ISTBcut(i + 1).ext2 < Br.ISTBcut(i + 1).Ld Then
                OLD___GetAsTBCut_I = 0
                Exit Function
            End If
            X11L = Br.ISTBcut(i).X1 - Br.l(i - 1) + Br.ISTBcut(i).ext1      'locate X1
            X21L = X11L + Br.ISTBcut(i).Ld
            X2L = Br.ISTBcut(i).X2 - Br.ISTBcut(i).ext2     'Locate X2
            X1L = X2L - Br.ISTBcut(i).Ld
            X11R = Br.ISTBcut(i + 1).X1 + Br.ISTBcut(i + 1).ext1        'locate X1
            X21R = X11R + Br.ISTBcut(i + 1).Ld
            X2R = Br.l(i) + Br.ISTBcut(i + 1).X2 - Br.ISTBcut(i + 1).ext2   'Locate X2
            X1R = X2R - Br.ISTBcut(i + 1).Ld
            BarL = Br.ISTBcut(i).Bar
            BarR = Br.ISTBcut(i + 1).Bar
        End If

        If x > X11L And x < X2L Then
            If X21L < X1L Then                  'two phases
                If x < X21L Then                    'first third, bar must be developed
                    OLD___GetAsTBCut_I = AsBar(BarL) * (x - X11L) / (X21L - X11L)
                ElseIf x < X1L Then                 'middle of bar in tension
                    OLD___GetAsTBCut_I = AsBar(BarL)
                Else                                    'last third, bar length greater than ld

                    OLD___GetAsTBCut_I = AsBar(BarL) * (1 - (x - X1L) / (X2L - X1L))
                End If
            Else                                                'three phases
                If x < X21L Then                    'bar still developing
                    If x > X1L Then                     'developing and terminating overlap, take the lesser
                        y = AsBar(BarL) * (x - X11L) / (X21L - X11L)
                        If y > AsBar(BarL) * (1 - (x - X1L) / (X2L - X1L)) Then
                            OLD___GetAsTBCut_I = AsBar(BarL) * (1 - (x - X1L) / (X2L - X1L))
                        Else
                            OLD___GetAsTBCut_I = y
                        End If
                    Else                                'first third, bar must be developed
                        OLD___GetAsTBCut_I = AsBar(BarL) * (x - X11L) / (X21L - X11L)
                    End If
                Else                                                'last third
                    OLD___GetAsTBCut_I = AsBar(BarL) * (1 - (x - X1L) / (X2L - X1L))
                End If
            End If
        Else        'outside extents of bar greater than x1L
            If x <= X11L Then   'x to left of X11L
                OLD___GetAsTBCut_I = 0
                Exit Function
            ElseIf BarR = 0 Then    'x to right of X2R, or fully developed bars do not overlap
                OLD___GetAsTBCut_I = 0
                Exit Function
            Else    'at least you are between transition points
                If X2L = X11R And x = X2L Then                                              'fully developed bars do overlay
                    y = (AsBar(BarL) + AsBar(BarR)) / 2
                    OLD___GetAsTBCut_I = y
                ElseIf x > X11R And x < X2R Then           'x is definately between transition points
                    If X21R < X1R Then                          'two phases
                        If x < X21R Then                            'first third, bar must be developed
                            OLD___GetAsTBCut_I = AsBar(BarR) * (x - X11R) / (X21R - X11R)
                        ElseIf x < X1R Then                 'middle of bar in tension
                            OLD___GetAsTBCut_I = AsBar(BarR)
                        Else                                            'last third, bar length greater than ld
                            OLD___GetAsTBCut_I = AsBar(BarR) * (1 - (x - X1R) / (X2R - X1R))
                        End If
                    Else                                                'three phases
                        y2 = 0
                        If x < X21R Then                            'bar still developing
                            If x > X1R Then                             'developing and terminating overlap, take the lesser
                                y = AsBar(BarR) * (x - X11R) / (X21R - X11R)
                                If y > AsBar(BarR) * (1 - (x - X1R) / (X2R - X1R)) Then
                                    OLD___GetAsTBCut_I = AsBar(BarR) * (1 - (x - X1R) / (X2R - X1R))
                                Else
                                    OLD___GetAsTBCut_I = y
                                End If
                            Else                                        'first third, bar must be developed
                                OLD___GetAsTBCut_I = AsBar(BarR) * (x - X11R) / (X21R - X11R)
                            End If
                        Else                                                'last third
                            OLD___GetAsTBCut_I = AsBar(BarR) * (1 - (x - X1R) / (X2R - X1R))
                        End If
                    End If
                Else
                    OLD___GetAsTBCut_I = 0
                    Exit Function
                End If
            End If
        End If

    End Function

    Function OLD___GetAsBBCut_E(i As Integer, x As Single) As Single
        Dim X1, X2 As Single           ' distance transition from one bar to another or to terminating end
        Dim l1, l2 As Single           ' distance of some A_s fully developed
        Dim X11 As Single              ' distance to start of phase 1
        Dim X21 As Single              ' distance to start of phase 2
        Dim y, y1, y2 As Single         ' misc

        X11 = Br.ESBBcut(i).X1 + Br.ESBBcut(i).ext1     ' locate X1
        X21 = X11 + Br.ESBBcut(i).Ld
        X2 = Br.ESBBcut(i).X2 - Br.ESBBcut(i).ext2      ' Locate X2
        X1 = X2 - Br.ESBBcut(i).Ld

        If Br.ESBBcut(i).L - Br.ESBBcut(i).ext1 - Br.ESBBcut(i).ext2 < Br.ESBBcut(i).Ld Then
            OLD___GetAsBBCut_E = 0
        ElseIf x > X11 And x < X2 Then
            If X21 < X1 Then    'two phases
                If x < X21 Then 'first third, bar must be developed
                    OLD___GetAsBBCut_E = AsBar(Br.ESBBcut(i).Bar) * (x - X11) / (X21 - X11)
                ElseIf x < X1 Then 'middle of bar in tension

                    OLD___GetAsBBCut_E = AsBar(Br.ESBBcut(i).Bar)
                Else    ' last third, bar length greater than .ld

                    OLD___GetAsBBCut_E = AsBar(Br.ESBBcut(i).Bar) * (1 - (x - X1) / (X2 - X1))
                End If
            Else    'three phases
                If x < X21 Then 'bar still developing
                    If x > X1 Then  'developing and terminating overlap, take the lesser
                        y = AsBar(Br.ESBBcut(i).Bar) * (x - X11) / (X21 - X11)
                        If y > AsBar(Br.ESBBcut(i).Bar) * (1 - (x - X1) / (X2 - X1)) Then
                            OLD___GetAsBBCut_E = AsBar(Br.ESBBcut(i).Bar) * (1 - (x - X1) / (X2 - X1))
                        Else
                            OLD___GetAsBBCut_E = y
                        End If
                    Else    'first third, bar must be developed
                        OLD___GetAsBBCut_E = AsBar(Br.ESBBcut(i).Bar) * (x - X11) / (X21 - X11)
                    End If
                Else    'last third

                    OLD___GetAsBBCut_E = AsBar(Br.ESBBcut(i).Bar) * (1 - (x - X1) / (X2 - X1))
                End If
            End If
        Else 'outside extents of bar

            y = 0

            OLD___GetAsBBCut_E = y
        End If


    End Function

    Function OLD___GetAsTBCut_E(i As Integer, x As Single) As Single
        Dim X1L, X2L As Single           ' distance transition from one bar to another or to terminating end (left)
        Dim X1R, X2R As Single           ' distance transition from one bar to another or to terminating end (right)
        Dim l1, l2 As Single           ' distance of some A_s fully developed
        Dim X11L, X21L As Single   ' distance to start of phase 1 (left)
        Dim X11R, X21R As Single    ' distance to start of phase 2 (right)
        Dim y, y1, y2 As Single         ' misc
        Dim BarL As Integer ' bar number to left of point
        Dim BarR As Integer ' bar number to right of point

        If i = 1 Then
            If Br.ESTBcut(i + 1).L - Br.ESTBcut(i + 1).ext1 - Br.ESTBcut(i + 1).ext2 < Br.ESTBcut(i + 1).Ld Then
                OLD___GetAsTBCut_E = 0
                Exit Function
            End If
            X11L = Br.ESTBcut(i + 1).X1 + Br.ESTBcut(i + 1).ext1
            X21L = X11L + Br.ESTBcut(i + 1).Ld
            X2L = Br.l(i) + Br.ESTBcut(i + 1).X2 - Br.ESTBcut(i + 1).ext2   ' Locate X2
            X1L = X2L - Br.ESTBcut(i + 1).Ld
            BarL = Br.ESTBcut(i + 1).Bar
            BarR = 0
        ElseIf i = Br.nspans Then

            If Br.ESTBcut(i).L - Br.ESTBcut(i).ext1 - Br.ESTBcut(i).ext2 < Br.ESTBcut(i).Ld Then
                OLD___GetAsTBCut_E = 0
                Exit Function
            End If

            X11L = Br.ESTBcut(i).X1 - Br.l(i - 1) + Br.ESTBcut(i).ext1      ' locate X1
            X21L = X11L + Br.ESTBcut(i).Ld
            X2L = Br.ESTBcut(i).X2 - Br.ESTBcut(i).ext2     ' Locate X2
            X1L = X2L - Br.ESTBcut(i).Ld
            BarL = Br.ESTBcut(i).Bar
            BarR = 0
        Else

            If Br.ESTBcut(i).L - Br.ESTBcut(i).ext1 - Br.ESTBcut(i).ext2 < Br.ESTBcut(i).Ld Or
                    Br.ESTBcut(i + 1).L - Br.ESTBcut(i + 1).ext1 - Br.ESTBcut(i + 1).ext2 < Br.ESTBcut(i + 1).Ld Then
                OLD___GetAsTBCut_E = 0
                Exit Function
            End If

            X11L = Br.ESTBcut(i).X1 - Br.l(i - 1) + Br.ESTBcut(i).ext1      ' locate X1
            X21L = X11L + Br.ESTBcut(i).Ld
            X2L = Br.ESTBcut(i).X2 - Br.ESTBcut(i).ext2     ' Locate X2
            X1L = X2L - Br.ESTBcut(i).Ld
            X11R = Br.ESTBcut(i + 1).X1 + Br.ESTBcut(i + 1).ext1        ' locate X1
            X21R = X11R + Br.ESTBcut(i + 1).Ld
            X2R = Br.l(i) + Br.ESTBcut(i + 1).X2 - Br.ESTBcut(i + 1).ext2   ' Locate X2
            X1R = X2R - Br.ESTBcut(i + 1).Ld
            BarL = Br.ESTBcut(i).Bar
            BarR = Br.ESTBcut(i + 1).Bar
        End If

        If x > X11L And x < X2L Then
            If X21L < X1L Then  'two phases
                If x < X21L Then    'first third, bar must be developed
                    OLD___GetAsTBCut_E = AsBar(BarL) * (x - X11L) / (X21L - X11L)
                ElseIf x < X1L Then 'middle of bar in tension

                    OLD___GetAsTBCut_E = AsBar(BarL)
                Else    ' last third, bar length greater than ld

                    OLD___GetAsTBCut_E = AsBar(BarL) * (1 - (x - X1L) / (X2L - X1L))
                End If
            Else    'three phases
                If x < X21L Then    'bar still developing
                    If x > X1L Then 'developing and terminating overlap, take the lesser
                        y = AsBar(BarL) * (x - X11L) / (X21L - X11L)
                        If y > AsBar(BarL) * (1 - (x - X1L) / (X2L - X1L)) Then
                            OLD___GetAsTBCut_E = AsBar(BarL) * (1 - (x - X1L) / (X2L - X1L))
                        Else
                            OLD___GetAsTBCut_E = y
                        End If
                    Else    'first third, bar must be developed
                        OLD___GetAsTBCut_E = AsBar(BarL) * (x - X11L) / (X21L - X11L)
                    End If
                Else    'last third

                    OLD___GetAsTBCut_E = AsBar(BarL) * (1 - (x - X1L) / (X2L - X1L))
                End If
            End If
        Else    'outside extents of bar greater than x1L
            If x <= X11L Then   'x to left of X11L

                OLD___GetAsTBCut_E = 0
                Exit Function
            ElseIf BarR = 0 Then    'x to right of X2R, or fully developed bars do not overlap

                OLD___GetAsTBCut_E = 0
                Exit Function
            Else    'at least you are between transition points
                If X2L = X11R And x = X2L Then
                    y = (AsBar(BarL) + AsBar(BarR)) / 2
                    OLD___GetAsTBCut_E = y
                ElseIf x > X11R And x < X2R Then    'x is definately between transition points
                    If X21R < X1R Then  'two phases
                        If x < X21R Then    'first third, bar must be developed

                            OLD___GetAsTBCut_E = AsBar(BarR) * (x - X11R) / (X21R - X11R)
                        ElseIf x < X1R Then 'middle of bar in tension

                            OLD___GetAsTBCut_E = AsBar(BarR)
                        Else    ' last third, bar length greater than ld

                            OLD___GetAsTBCut_E = AsBar(BarR) * (1 - (x - X1R) / (X2R - X1R))
                        End If
                    Else    'three phases
                        y2 = 0
                        If x < X21R Then    'bar still developing
                            If x > X1R Then 'developing and terminating overlap, take the lesser
                                y = AsBar(BarR) * (x - X11R) / (X21R - X11R)
                                If y > AsBar(BarR) * (1 - (x - X1R) / (X2R - X1R)) Then

                                    OLD___GetAsTBCut_E = AsBar(BarR) * (1 - (x - X1R) / (X2R - X1R))
                                Else

                                    OLD___GetAsTBCut_E = y
                                End If
                            Else    'first third, bar must be developed

                                OLD___GetAsTBCut_E = AsBar(BarR) * (x - X11R) / (X21R - X11R)
                            End If
                        Else    'last third

                            OLD___GetAsTBCut_E = AsBar(BarR) * (1 - (x - X1R) / (X2R - X1R))
                        End If
                    End If
                Else

                    OLD___GetAsTBCut_E = 0
                    Exit Function
                End If
            End If
        End If
    End Function

    <System.Serializable()>
    Public Class V_Slab_Data
        Public job As String
        Public nspans As Integer
        Public curspan As Integer
        Public curhaunch As Integer
        Public l(10) As Double
        Public slabtype As Integer 'simple span-1, two span-2 etc.
        Public tslab(10) As Single
        Public sslab(11) As Single
        Public transL(9) As Single
        Public transR(9) As Single
        Public offsetL(9) As Single
        Public offsetR(9) As Single
        Public Rwidth As Single
        Public Bwidth As Single
        Public NL As Single
        Public skew As Single
        Public ucc As Single
        Public lcc As Single
        Public twd As Single   'top transverse reinforcement width  [inches]
        Public TExposureFactor As Single
        Public BExposureFactor As Single
        Public Fy As Single
        Public EpoxyTop As Boolean  'epoxy coated top reinforcement
        Public Fc As Single
        Public EDO As Boolean  'overrides modular ratio for deck
        Public ELO As Boolean  'overrides modular ration for longitudinal rebar
        Public Eds As Single   'modular ratio for deck
        Public Els As Single   'modular ration for longitudinal rebar
        Public rail As Single  'ksf
        Public RailBar As Integer
        Public fws As Single
        Public SVnum As Single
        Public IsFirstPass As Boolean
        Public tb1(11) As Integer
        Public tb2(11) As Integer
        Public bb1(11) As Integer
        Public bb2(11) As Integer
        Public TSpa As Single
        Public Bspa As Single

        Public Function get_Ec() As Single  'Modular ratio for concrete
            get_Ec = 1820 * Sqrt(Fc)
        End Function
        Public Function get_Ed() As Single
            If EDO = True Then
                get_Ed = Eds
            Else
                get_Ed = get_Ec()
            End If
        End Function
        Public Function get_El() As Single
            If ELO = True Then
                get_El = Els
            Else
                get_El = get_Ec()
            End If
        End Function

        Public Sub SaveBrData()
            My.Settings.Bwidth = Bwidth
            My.Settings.Rwidth = Rwidth
            My.Settings.NL = NL
            My.Settings.Skew = skew
            My.Settings.ucc = ucc
            My.Settings.lcc = lcc
            My.Settings.twd = twd
            My.Settings.TExposureFactor = TExposureFactor
            My.Settings.BExposureFactor = BExposureFactor
        End Sub

        Public Sub SaveMaterials()
            My.Settings.Fy = Fy
            My.Settings.TopEpoxy = EpoxyTop
            My.Settings.Fc = Fc
            My.Settings.Elo = ELO
            My.Settings.Els = Els
            My.Settings.Edo = EDO
            My.Settings.Eds = Eds
        End Sub

        Public Sub SaveLoading(rf As Boolean)
            My.Settings.Rail = rail
            My.Settings.RailBar = RailBar
            My.Settings.fws = fws
            My.Settings.Use_rfactor = rf
        End Sub
    End Class

    <System.Serializable()>
    Partial Public Class V_Slab_30_Data

        'From PreVerion1_Data_Structure
        Public ISTBcut(10) As Reinforcing
        Public ISTBMain(10) As Reinforcing
        Public ISTBspliceL1(10) As Reinforcing
        Public ISTBspliceL2(10) As Reinforcing
        Public ISTBspliceR1(10) As Reinforcing
        Public ISTBspliceR2(10) As Reinforcing
        Public ISBBcut(10) As Reinforcing
        Public ISBBMain(10) As Reinforcing
        Public ISBBspliceL1(10) As Reinforcing
        Public ISBBspliceL2(10) As Reinforcing
        Public ISBBspliceR1(10) As Reinforcing
        Public ISBBspliceR2(10) As Reinforcing

        Public ESTBcut(10) As Reinforcing
        Public ESTBMain(10) As Reinforcing
        Public ESTBspliceL1(10) As Reinforcing
        Public ESTBspliceL2(10) As Reinforcing
        Public ESTBspliceR1(10) As Reinforcing
        Public ESTBspliceR2(10) As Reinforcing
        Public ESBBcut(10) As Reinforcing
        Public ESBBMain(10) As Reinforcing
        Public ESBBspliceL1(10) As Reinforcing
        Public ESBBspliceL2(10) As Reinforcing
        Public ESBBspliceR1(10) As Reinforcing
        Public ESBBspliceR2(10) As Reinforcing

        Public job As String
        Public nspans As Integer
        Public curspan As Integer
        Public curhaunch As Integer
        Public l(10) As Double
        Public slabtype As Integer 'simple span-1, two span-2 etc.
        Public tslab(10) As Single
        Public sslab(11) As Single
        Public transL(9) As Single
        Public transR(9) As Single
        Public offsetL(9) As Single
        Public offsetR(9) As Single
        Public Rwidth As Single
        Public Bwidth As Single
        Public NL As Single
        Public skew As Single
        Public ucc As Single
        Public lcc As Single
        Public twd As Single   'top transverse reinforcement width  [inches]
        Public TExposureFactor As Single
        Public BExposureFactor As Single
        Public Fy As Single
        Public EpoxyTop As Boolean  'epoxy coated top reinforcement
        Public EpoxyBottom As Boolean
        Public Cuwt As Single       'Concrete Unit Weight    5-3-18
        Public Fc As Single
        Public EDO As Boolean  'overrides modular ratio for deck
        Public ELO As Boolean  'overrides modular ration for longitudinal rebar
        Public Eds As Single   'modular ratio for deck
        Public Els As Single   'modular ration for longitudinal rebar
        Public rail As Single  'ksf
        Public RailBar As Integer
        Public fws As Single
        Public SVnum As Single
        Public IsFirstPass As Boolean
        'End From PreVerion1_Data_Structure

        'From PreVerion1_Loading_Structure
        Public ISLineLoad As Single
        Public ISLF As Integer
        Public ISFullLoad As Boolean
        Public ISUseCalcW As Boolean
        Public ISUserWidth As Single
        Public ISTSpa As Single
        Public ISBspa As Single
        Public ESLineLoad As Single
        Public ESLF As Integer
        Public ESFullLoad As Boolean
        Public ESUseCalcW As Boolean
        Public ESUserWidth As Single
        Public ESDL As Single
        Public ESTSpa As Single
        Public ESBspa As Single

        Public DE_HL93 As Boolean
        Public DE_SV As Boolean
        Public DE_ISLine As Boolean
        Public DE_ESLine As Boolean
        Public DE_NoESVehicle As Boolean
        Public DE_ESDeadLine As Boolean
        Public DE_Fatigue As Integer
        Public DE_rFactor As Integer
        Public LR_HL93 As Boolean
        Public LR_SV As Boolean
        Public LR_ISLine As Boolean
        Public LR_ESLine As Boolean
        Public LR_NoESVehicle As Boolean
        Public LR_ESDeadLine As Boolean
        Public LR_Fatigue As Integer
        Public LR_FWS As Boolean
        Public LR_rFactor As Integer
        Public LR_PhiCPhis As Single
        'End From PreVerion1_Loading_Structure

        Public Function get_Ec() As Single  'Modular ratio for concrete
            get_Ec = 1820 * Sqrt(Fc)
        End Function
        Public Function get_Ed() As Single
            If EDO = True Then
                get_Ed = Eds
            Else
                get_Ed = get_Ec()
            End If
        End Function
        Public Function get_El() As Single
            If ELO = True Then
                get_El = Els
            Else
                get_El = get_Ec()
            End If
        End Function

        Public Sub SaveBrData()
            My.Settings.Bwidth = Bwidth
            My.Settings.Rwidth = Rwidth
            My.Settings.NL = NL
            My.Settings.Skew = skew
            My.Settings.ucc = ucc
            My.Settings.lcc = lcc
            My.Settings.twd = twd
            My.Settings.TExposureFactor = TExposureFactor
            My.Settings.BExposureFactor = BExposureFactor
        End Sub

        Public Sub SaveMaterials()
            My.Settings.Fy = Fy
            My.Settings.TopEpoxy = EpoxyTop
            My.Settings.BottomEpoxy = EpoxyBottom
            My.Settings.ConcUnitWt = Br.Cuwt
            My.Settings.Fc = Fc
            My.Settings.Elo = ELO
            My.Settings.Els = Els
            My.Settings.Edo = EDO
            My.Settings.Eds = Eds
        End Sub

        Public Sub SaveLoadingSpec()  'loading specifications
            My.Settings.Rail = rail
            My.Settings.RailBar = RailBar
            My.Settings.fws = fws

            My.Settings.ISLine = ISLineLoad
            My.Settings.ISLF = ISLF
            My.Settings.ISFull = ISFullLoad
            My.Settings.UseCalcIS = ISUseCalcW
            My.Settings.UserISW = ISUserWidth
            My.Settings.ESLine = ESLineLoad
            My.Settings.ESLF = ESLF
            My.Settings.ESFull = ESFullLoad
            My.Settings.UseCalcES = ESUseCalcW
            My.Settings.UserESW = ESUserWidth
            My.Settings.ESDead = ESDL
        End Sub
    End Class

End Module
