' Shared state and helpers for a Windows Forms app backed by an Access database over OLE DB. One
' global connection serves every query helper, which fill combo boxes or lists from distinct
' column values or show a query result in a modal grid dialog. None of the helpers opens the
' connection, so it must be opened before any of them runs. Store settings are read from the
' per-user VB settings store and pushed into the main form's caption. Other helpers fit an image
' file into a picture box, build a machine ID from WMI disk and baseboard serials, and prepare
' text for Access SQL.
Option Strict Off

Imports System.Math
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.IO

Imports System.Runtime.InteropServices
Imports System.Collections

Module Module1
    ''' <summary>
    ''' Shared by FillCombo, LoadListfromDb and LoadDataGridReport; its state is whatever the caller
    ''' last left it in.
    ''' </summary>
    Public con As New OleDbConnection
    ''' <summary>
    ''' LoadDataGridReport replaces obj with a new command on each call and disposes it afterwards.
    ''' </summary>
    Public obj, objuser As New OleDbCommand
    Public rc As Integer = 0, sql As String 'commonly used variables

    Public iconPath As String = Application.StartupPath + "\Icons\"

    ''' <summary>
    ''' Database file lives in a subfolder named after the assembly, under the machine-wide
    ''' application data folder.
    ''' </summary>
    Public dbPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\" + My.Application.Info.AssemblyName + "\Medicine.accdb"

    ''' <summary>
    ''' Set from LoadDataGridReport's totalCol before the query runs, so it is updated even when no
    ''' rows come back.
    ''' </summary>
    Public totalColumn As Integer = 0
    Public billEdit As Boolean

    Public medicineList As New ArrayList
    Public patientList As New ArrayList
    Public docList As New ArrayList

    'licence mode check
    Public isDemo As Boolean = False
    Public isRegistered As Boolean = False

    'settings
    Public storeName As String
    Public dlno As String
    Public address As String
    Public phone As String
    Public prefix As String
    Public gst As String
    Public city As String

    ''' <summary>
    ''' Each value falls back to its literal default when the key is absent under the assembly's
    ''' "Options" section; the main form's default instance is then retitled.
    ''' </summary>
    Sub LoadSettings()
        storeName = GetSetting(My.Application.Info.AssemblyName, "Options", "Name", "My Pharmacy Store")
        dlno = GetSetting(My.Application.Info.AssemblyName, "Options", "DLNo", "DL/xxxx/56-78")
        address = GetSetting(My.Application.Info.AssemblyName, "Options", "Address", "xx, SOME SHOPPING CENTRE, SOME CITY")
        phone = GetSetting(My.Application.Info.AssemblyName, "Options", "Phone", "O: 0141-2345678 M: 1234567890")
        prefix = GetSetting(My.Application.Info.AssemblyName, "Options", "Prefix", "CO/")
        gst = GetSetting(My.Application.Info.AssemblyName, "Options", "GST", "GST: xxxxx")
        city = GetSetting(My.Application.Info.AssemblyName, "Options", "City", "JAIPUR")

        frm_Main.Text = storeName
        frm_Main.lblCaption.Text = storeName
    End Sub

    ''' <summary>
    ''' Column 0 is read with GetString, so the field must be text and non-null or the read throws;
    ''' with clr False, items are appended to the existing list, so repeat calls can add duplicates.
    ''' </summary>
    Sub FillCombo(ByVal field As String, ByVal tblName As String, ByVal cmb As ComboBox, Optional clr As Boolean = True)
        Dim cmd As OleDbCommand, dr As OleDbDataReader
        If clr Then cmb.Items.Clear()

        cmd = New OleDbCommand("Select distinct [" & field & "] from " & tblName & " order by " & field, con)
        dr = cmd.ExecuteReader
        While dr.Read
            cmb.Items.Add(dr.GetString(0))
        End While
        dr.Close()
    End Sub

    Sub LoadListfromDb(ByVal field As String, ByVal tblName As String, ByVal lst As ArrayList, Optional clr As Boolean = True)
        Dim cmd As OleDbCommand, dr As OleDbDataReader
        ' Clearing only a non-empty list gives the same result as always clearing.
        If clr And lst.Count > 0 Then lst.Clear()

        cmd = New OleDbCommand("Select distinct [" & field & "] from " & tblName & " order by " & field, con)
        dr = cmd.ExecuteReader
        While dr.Read
            lst.Add(dr.GetString(0))
        End While
        dr.Close()
    End Sub

    ''' <summary>
    ''' Runs any SELECT text on the shared connection and shows the first result table in the grid
    ''' dialog, modally.
    ''' </summary>
    Sub LoadDataGridReport(ByVal sql As String, ByVal resultTitle As String, Optional ByVal totalCol As Integer = 0)

        Dim objAdapter As OleDbDataAdapter, objDS As DataSet

        totalColumn = totalCol
        obj = New OleDbCommand
        With obj
            .CommandType = CommandType.Text
            .CommandText = sql
            .Connection = con
        End With
        objAdapter = New OleDbDataAdapter(obj)
        objDS = New DataSet
        objAdapter.Fill(objDS)


        ' On an empty result the grid is not shown; the trailing spaces widen the message box.
        If objDS.Tables(0).Rows.Count <= 0 Then
            MsgBox("No Records Found." & Space(30))
        Else
            frm_DataGridReport.DataGridView1.DataSource = objDS.Tables(0)
            frm_DataGridReport.Text = resultTitle
            frm_DataGridReport.ShowDialog()
        End If
        obj.Dispose()
    End Sub

    ''' <summary>
    ''' Shrinks an image to fit the picture box, keeping its aspect ratio, but never enlarges it.
    ''' </summary>
    Sub AutosizeImage(ByVal ImagePath As String, ByVal picBox As PictureBox, Optional ByVal pSizeMode As PictureBoxSizeMode = PictureBoxSizeMode.CenterImage)
        Try
            picBox.Image = Nothing
            picBox.SizeMode = pSizeMode

            If File.Exists(ImagePath) Then
                Dim img, newImg As Bitmap, widthRatio, heightRatio, scaleRatio As Double
                Dim graphicImage As Graphics

                img = Bitmap.FromFile(ImagePath)

                widthRatio = img.Width / picBox.Width
                heightRatio = img.Height / picBox.Height

                ' Example: an 800x400 image in a 200x200 box gives ratios 4 and 2, so the scale is
                ' 4 and the copy is 200x100.
                If (widthRatio > 1.0 Or heightRatio > 1.0) Then
                    'maximum ratio
                    If widthRatio > heightRatio Then
                        scaleRatio = widthRatio
                    Else
                        scaleRatio = heightRatio
                    End If

                    newImg = New Bitmap(CInt(img.Width / scaleRatio), CInt(img.Height / scaleRatio))
                    newImg.SetResolution(img.HorizontalResolution, img.VerticalResolution)

                    graphicImage = Graphics.FromImage(newImg)

                    graphicImage.InterpolationMode = InterpolationMode.HighQualityBicubic
                    graphicImage.DrawImage(img, New Rectangle(0, 0, img.Width / scaleRatio, img.Height / scaleRatio), 0, 0, img.Width, img.Height, GraphicsUnit.Pixel)
                    graphicImage.Dispose()
                Else
                    'keep image as it is, center within picbox
                    newImg = New Bitmap(img.Width, img.Height)
                    newImg.SetResolution(img.HorizontalResolution, img.VerticalResolution)

                    graphicImage = Graphics.FromImage(newImg)

                    graphicImage.InterpolationMode = InterpolationMode.HighQualityBicubic
                    graphicImage.DrawImage(img, New Rectangle(0, 0, img.Width, img.Height), 0, 0, img.Width, img.Height, GraphicsUnit.Pixel)
                    graphicImage.Dispose()
                End If

                img.Dispose()
                picBox.Image = newImg
            Else
                picBox.Image = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Joins the C: volume serial and the baseboard serial, uppercases them and removes spaces; a
    ''' result over 24 characters is cut to the 24 characters starting at the second one.
    ''' </summary>
    Function getUnique_ID() As String 'used to get ID for either HDD or PC
        Dim vs = GetVolumeSerial("C")
        Dim mb = GetMotherBoardID()
        Dim u_id = UCase(vs & mb).Trim.Replace(" ", "")
        If u_id.Length > 24 Then u_id = u_id.Substring(1, 24).Trim
        Return u_id
    End Function

    Function GetVolumeSerial(Optional ByVal strDriveLetter As String = "C") As String
        ' WMI lookup of the logical disk whose DeviceID is the letter followed by a colon.
        Dim disk As System.Management.ManagementObject = New System.Management.ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", strDriveLetter))

        disk.Get()

        Return disk("VolumeSerialNumber").ToString()
    End Function

    Function GetMotherBoardID() As String
        Dim strMotherBoardID As String = String.Empty

        Dim query As System.Management.SelectQuery = New System.Management.SelectQuery("Win32_BaseBoard")
        Dim Search As System.Management.ManagementObjectSearcher = New System.Management.ManagementObjectSearcher(query)
        Dim info As System.Management.ManagementObject

        ' If several baseboards are returned, the last serial wins; if none are returned, the
        ' result is an empty string.
        For Each info In Search.Get()
            strMotherBoardID = info("SerialNumber").ToString()
        Next

        Return strMotherBoardID
    End Function

    ''' <summary>
    ''' Accepts any key and leaves it unchanged.
    ''' </summary>
    Function verifyKey(ByRef key As String) As Boolean
        'disabled for build
        Return True
    End Function

    ''' <summary>
    ''' Doubles single quotes so the text can sit inside a quoted Access literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Function GetSQLSafeString(ByVal sql As String) As String
        sql = sql.Replace("'", "''")
        Return sql
    End Function

    Function Format_date(ByRef fld As String) As String
        ' Returns SQL text for Access to evaluate, not a formatted date: "bdate" gives
        ' Format(bdate, 'Medium Date').
        Return "Format(" & fld & ", 'Medium Date')"
    End Function

    Class ListItemData         'This class will modify how data is inserted and displayed on combo box. Used to display combo item as text and store a value in the backend(ItemData)
        Public ItemText As String
        Public ItemData As String

        Sub New(ByVal newText As String, ByVal newData As String)
            ItemText = newText
            ItemData = newData
        End Sub

        ''' <summary>
        ''' A combo box shows each item's ToString result, so only ItemText is displayed.
        ''' </summary>
        Overrides Function ToString() As String
            ToString = ItemText
        End Function

        Function Value() As String
            Value = ItemData
        End Function
    End Class

End Module
