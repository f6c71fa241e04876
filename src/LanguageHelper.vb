' Switches the current thread's UI and formatting culture to a named culture, then reloads
' localized resources for a form and everything inside it. SetLanguage first applies the form's
' own "$this" resources and then walks its controls recursively, looking up each one by its Name.
' ToolStrips are also passed to an overload that walks their Items, and drop-down items pass their
' DropDownItems down the same way. One ComponentResourceManager, built from the form's type, is
' shared by every overload.
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Threading
Imports System.Globalization

Public Class LanguageHelper
    ''' <summary>
    ''' 设置窗体语言
    ''' </summary>
    ''' <param name="languageName">语言字符串</param>
    ''' <param name="frm">窗体</param>
    ''' <returns>是否成功</returns>
    Public Shared Function SetLanguage(ByVal languageName As String, ByVal frm As Form) As Boolean
        ' Any exception, such as an unknown culture name or a resource lookup failure, becomes
        ' False; a culture set before the failure stays set.
        Try
            Thread.CurrentThread.CurrentUICulture = CultureInfo.GetCultureInfo(languageName)
            Thread.CurrentThread.CurrentCulture = CultureInfo.GetCultureInfo(languageName)

            ' Built after the culture change, because ApplyResources without an explicit culture
            ' looks resources up by CurrentUICulture.
            Dim resources As New ComponentModel.ComponentResourceManager(frm.[GetType]())
            resources.ApplyResources(frm, "$this")

            ApplyResouce(frm, resources)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 遍历子控件，逐一加载资源
    ''' </summary>
    ''' <param name="control">父控件</param>
    ''' <param name="res">资源信息</param>
    Private Shared Sub ApplyResouce(ByVal control As Control, ByVal res As ComponentModel.ComponentResourceManager)
        For Each c As Control In control.Controls
            res.ApplyResources(c, c.Name)

            ' A ToolStrip gets both walks, because its items are not members of Controls.
            ApplyResouce(c, res)
            'Separate deadl with toolstripbase and toolstripbutton
            If c.GetType() Is GetType(ToolStrip) Or c.GetType().IsSubclassOf(GetType(ToolStrip)) Then
                ApplyResouce(DirectCast(c, ToolStrip), res)
            End If
        Next
    End Sub

    Private Shared Sub ApplyResouce(ByVal toolstrip As ToolStrip, ByVal resources As ComponentModel.ComponentResourceManager)
        If toolstrip.Items.Count > 0 Then
            For Each item As ToolStripItem In toolstrip.Items
                ApplyResouce(item, resources)
            Next
        End If
    End Sub
    Private Shared Sub ApplyResouce(ByVal item As ToolStripItem, ByVal resources As ComponentModel.ComponentResourceManager)
        resources.ApplyResources(item, item.Name)
        'Separate deadl with toolstripcombox and toolstripdropdownbutton
        If item.GetType().IsSubclassOf(GetType(ToolStripDropDownItem)) Then
            Dim ts As ToolStripDropDownItem = DirectCast(item, ToolStripDropDownItem)
            If ts.DropDownItems.Count > 0 Then
                For Each subitem As ToolStripItem In ts.DropDownItems
                    ApplyResouce(subitem, resources)
                Next
            End If
        End If
    End Sub

End Class
