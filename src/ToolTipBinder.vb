''' <summary>
''' Sets and clears the tooltip texts on the main form's menu items and toolbar drop-down buttons.
''' ApplyToolTips turns on the form's first ToolTip and gives each control a text from
''' StringDecryptor.DecryptString. ClearToolTips turns that ToolTip off and blanks the same
''' controls. Both reach the controls through getter methods on AppGlobals.MainForm, so that form
''' must exist before either is called. The two methods list the same controls in the same order, so
''' a control added to one should be added to the other.
''' </summary>
Module ToolTipBinder

    ''' <summary>
    ''' Every call fetches each text again through DecryptString and keeps nothing, so calling it
    ''' again after ClearToolTips restores every text.
    ''' </summary>
    Public Sub ApplyToolTips()
        With AppGlobals.MainForm
            ' The ToolTip is switched on before any text is set, which mirrors ClearToolTips,
            ' where it is switched off before the texts are blanked.
            .GetFirstToolTip().Active = True
            ' Each numeric key passed to DecryptString picks one text, and the same key always
            ' gives the same text. To change a control's tooltip, change its key here; the
            ' blanking in ClearToolTips needs no change.
            .GetClickItem01().ToolTipText = StringDecryptor.DecryptString(493750812)
            .GetClickItem02().ToolTipText = StringDecryptor.DecryptString(493750830)
            .GetClickItem03().ToolTipText = StringDecryptor.DecryptString(493750890)
            .GetClickItem04().ToolTipText = StringDecryptor.DecryptString(493751213)
            .GetClickItem05().ToolTipText = StringDecryptor.DecryptString(493751244)
            .GetClickItem06().ToolTipText = StringDecryptor.DecryptString(493751067)
            ' Five controls build their text in three parts: a prefix key, then
            ' AppGlobals._paths.GetShortcutDisplay(), then a suffix key. Here and on ClickItem27
            ' and ClickItem32 the suffix key is 493751079; on ClickItem29 and ClickItem30 it is
            ' 493751477. The shortcut text is read only when this method runs, so the method must
            ' run again for a new shortcut to appear.
            .GetActionMenuItem().ToolTipText = StringDecryptor.DecryptString(493751092) & AppGlobals._paths.GetShortcutDisplay() & StringDecryptor.DecryptString(493751079)
            .GetClickItem07().ToolTipText = StringDecryptor.DecryptString(493751087)
            .GetMenuItemThirteen().ToolTipText = StringDecryptor.DecryptString(493751162)
            .GetClickItem08().ToolTipText = StringDecryptor.DecryptString(493750424)
            .GetMenuItemFifteen().ToolTipText = StringDecryptor.DecryptString(493750475)
            .GetMenuItemSeventeen().ToolTipText = StringDecryptor.DecryptString(493750275)
            .GetClickItem09().ToolTipText = StringDecryptor.DecryptString(493750667)
            .GetClickItem11().ToolTipText = StringDecryptor.DecryptString(493750745)
            .GetMenuItem394().ToolTipText = StringDecryptor.DecryptString(493750561)
            .GetMenuItem164().ToolTipText = StringDecryptor.DecryptString(493750652)
            .GetClickItem14().ToolTipText = StringDecryptor.DecryptString(493751937)
            .GetClickItem15().ToolTipText = StringDecryptor.DecryptString(493752034)
            .GetClickItem16().ToolTipText = StringDecryptor.DecryptString(493751817)
            ' This key is the same as for ClickItem03 and the Save drop-down button, so these
            ' three controls always show the same text. Other shared keys are ClickItem05 with
            ' Import, ClickItem06 with Tools, ClickItem07 with Export, and ClickItem14 with
            ' ToolButton25.
            .GetClickItem17().ToolTipText = StringDecryptor.DecryptString(493750890)
            .GetClickItem21().ToolTipText = StringDecryptor.DecryptString(493751854)
            .GetClickItem23().ToolTipText = StringDecryptor.DecryptString(493751935)
            .GetClickItem24().ToolTipText = StringDecryptor.DecryptString(493752276)
            .GetClickItem27().ToolTipText = StringDecryptor.DecryptString(493752068) & AppGlobals._paths.GetShortcutDisplay() & StringDecryptor.DecryptString(493751079)
            .GetClickItem28().ToolTipText = StringDecryptor.DecryptString(493752103)
            .GetClickItem29().ToolTipText = StringDecryptor.DecryptString(493751446) & AppGlobals._paths.GetShortcutDisplay() & StringDecryptor.DecryptString(493751477)
            .GetClickItem30().ToolTipText = StringDecryptor.DecryptString(493751490) & AppGlobals._paths.GetShortcutDisplay() & StringDecryptor.DecryptString(493751477)
            .GetClickItem32().ToolTipText = StringDecryptor.DecryptString(493751545) & AppGlobals._paths.GetShortcutDisplay() & StringDecryptor.DecryptString(493751079)
            .GetClickItem33().ToolTipText = StringDecryptor.DecryptString(493751335)
            ' From here on the targets are the toolbar's drop-down buttons and ToolButton25, each
            ' given one key with no shortcut part.
            .GetOpenDropDownButton().ToolTipText = StringDecryptor.DecryptString(493751406)
            .GetSaveDropDownButton().ToolTipText = StringDecryptor.DecryptString(493750890)
            .GetExportDropDownButton().ToolTipText = StringDecryptor.DecryptString(493751087)
            .GetImportDropDownButton().ToolTipText = StringDecryptor.DecryptString(493751244)
            .GetToolButton25().ToolTipText = StringDecryptor.DecryptString(493751937)
            .GetToolsDropDownButton().ToolTipText = StringDecryptor.DecryptString(493751067)
            .GetRenameDropDownButton().ToolTipText = StringDecryptor.DecryptString(493751715)
            .GetScanDropDownButton().ToolTipText = StringDecryptor.DecryptString(493751756)
            .GetReloadDropDownButton().ToolTipText = StringDecryptor.DecryptString(493751590)
            .GetSortDropDownButton().ToolTipText = StringDecryptor.DecryptString(493751672)
            .GetFilterDropDownButton().ToolTipText = StringDecryptor.DecryptString(493753008)
            .GetExtraDropDownButton1().ToolTipText = StringDecryptor.DecryptString(493753036)
            .GetCopyDropDownButton().ToolTipText = StringDecryptor.DecryptString(493752841)
            .GetPasteDropDownButton().ToolTipText = StringDecryptor.DecryptString(493752904)
            .GetMoveDropDownButton().ToolTipText = StringDecryptor.DecryptString(493753251)
            .GetDeleteDropDownButton().ToolTipText = StringDecryptor.DecryptString(493753284)
            .GetUndoDropDownButton().ToolTipText = StringDecryptor.DecryptString(493753163)
            .GetRedoDropDownButton().ToolTipText = StringDecryptor.DecryptString(493753197)
            .GetSelectDropDownButton().ToolTipText = StringDecryptor.DecryptString(493752488)
            .GetExtraDropDownButton2().ToolTipText = StringDecryptor.DecryptString(493752350)
            ' Refresh is the last control set; ClearToolTips ends on the same control.
            .GetRefreshDropDownButton().ToolTipText = StringDecryptor.DecryptString(493752352)
        End With
    End Sub

    ''' <summary>
    ''' Undoes ApplyToolTips for every control that method sets, and for no other control.
    ''' </summary>
    Public Sub ClearToolTips()
        With AppGlobals.MainForm
            ' Turning the ToolTip off and blanking the texts are separate steps. Each control's
            ' own ToolTipText is set below, so switching off this one ToolTip may not be enough on
            ' its own to hide those texts.
            .GetFirstToolTip().Active = False
            ' String.Empty is written instead of Nothing, so any later code that reads ToolTipText
            ' finds an empty string and not a null.
            .GetClickItem01().ToolTipText = String.Empty
            .GetClickItem02().ToolTipText = String.Empty
            .GetClickItem03().ToolTipText = String.Empty
            .GetClickItem04().ToolTipText = String.Empty
            .GetClickItem05().ToolTipText = String.Empty
            .GetClickItem06().ToolTipText = String.Empty
            .GetActionMenuItem().ToolTipText = String.Empty
            .GetClickItem07().ToolTipText = String.Empty
            .GetMenuItemThirteen().ToolTipText = String.Empty
            .GetClickItem08().ToolTipText = String.Empty
            .GetMenuItemFifteen().ToolTipText = String.Empty
            .GetMenuItemSeventeen().ToolTipText = String.Empty
            .GetClickItem09().ToolTipText = String.Empty
            .GetClickItem11().ToolTipText = String.Empty
            .GetMenuItem394().ToolTipText = String.Empty
            .GetMenuItem164().ToolTipText = String.Empty
            .GetClickItem14().ToolTipText = String.Empty
            .GetClickItem15().ToolTipText = String.Empty
            .GetClickItem16().ToolTipText = String.Empty
            .GetClickItem17().ToolTipText = String.Empty
            .GetClickItem21().ToolTipText = String.Empty
            .GetClickItem23().ToolTipText = String.Empty
            .GetClickItem24().ToolTipText = String.Empty
            .GetClickItem27().ToolTipText = String.Empty
            .GetClickItem28().ToolTipText = String.Empty
            .GetClickItem29().ToolTipText = String.Empty
            .GetClickItem30().ToolTipText = String.Empty
            .GetClickItem32().ToolTipText = String.Empty
            .GetClickItem33().ToolTipText = String.Empty
            .GetOpenDropDownButton().ToolTipText = String.Empty
            .GetSaveDropDownButton().ToolTipText = String.Empty
            .GetExportDropDownButton().ToolTipText = String.Empty
            .GetImportDropDownButton().ToolTipText = String.Empty
            .GetToolButton25().ToolTipText = String.Empty
            .GetToolsDropDownButton().ToolTipText = String.Empty
            .GetRenameDropDownButton().ToolTipText = String.Empty
            .GetScanDropDownButton().ToolTipText = String.Empty
            .GetReloadDropDownButton().ToolTipText = String.Empty
            .GetSortDropDownButton().ToolTipText = String.Empty
            .GetFilterDropDownButton().ToolTipText = String.Empty
            .GetExtraDropDownButton1().ToolTipText = String.Empty
            .GetCopyDropDownButton().ToolTipText = String.Empty
            .GetPasteDropDownButton().ToolTipText = String.Empty
            .GetMoveDropDownButton().ToolTipText = String.Empty
            .GetDeleteDropDownButton().ToolTipText = String.Empty
            .GetUndoDropDownButton().ToolTipText = String.Empty
            .GetRedoDropDownButton().ToolTipText = String.Empty
            .GetSelectDropDownButton().ToolTipText = String.Empty
            .GetExtraDropDownButton2().ToolTipText = String.Empty
            ' A control added to ApplyToolTips but not to this list would keep its text after a
            ' clear.
            .GetRefreshDropDownButton().ToolTipText = String.Empty
        End With
    End Sub

End Module
