' Three localizer subclasses override GetLocalizedString for the grid, print preview and editor
' controls, each mapping a control string id to Q called with a fixed index. The library asks
' these overrides for captions, so the text these controls show passes through one of these Select
' Case blocks. Ids are matched either by named enum members or by raw integers cast to the enum,
' which compare by underlying value. Several ids share an index, so one index's text can appear in
' more than one place. Ids with no case are written to debug output and get a fallback that
' differs per class: a period, three periods or an empty string.
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraPrinting.Localization
Imports DevExpress.XtraEditors.Controls
Imports QC1x.Module1

Public Class GermanGridLocalizer
	Inherits DevExpress.XtraGrid.Localization.GridLocalizer
	''' <summary>
	''' Select Case tests id against the cases in order and returns at the first match; only
	''' unmatched ids reach the debug print and the final Return.
	''' </summary>
	Public Overrides Function GetLocalizedString(ByVal id As DevExpress.XtraGrid.Localization.GridStringId) As String
		Select Case id
			Case GridStringId.MenuColumnSortAscending
				Return Q(13)
			Case GridStringId.MenuColumnSortDescending
				Return Q(14)
			Case GridStringId.MenuColumnColumnCustomization
				Return Q(15)
			Case GridStringId.MenuColumnBestFit
				' MenuColumnBestFit and raw id 77 both use index 29, so they show the same text.
				Return Q(29)
			' Raw numbers are compared with the enum's underlying integer; if the enum were
			' renumbered, these cases would match different ids.
			Case CType(85, GridStringId)
				Return Q(16)
			Case GridStringId.MenuColumnFilter
				Return Q(17)
			Case GridStringId.MenuColumnBestFitAllColumns
				Return Q(18)
			Case GridStringId.MenuGroupPanelFullExpand
				Return Q(810)
			Case GridStringId.MenuGroupPanelFullCollapse
				Return Q(19)
			Case GridStringId.MenuGroupPanelClearGrouping
				Return Q(20)
			Case CType(97, GridStringId)
				Return Q(452)
			Case GridStringId.MenuColumnUnGroup
				Return Q(648)
			Case GridStringId.MenuColumnGroup
				Return Q(649)
			Case GridStringId.MenuFooterSum
				Return Q(21)
			Case GridStringId.MenuFooterMin
				Return Q(22)
			Case GridStringId.MenuFooterMax
				Return Q(23)
			Case GridStringId.MenuFooterCount
				Return Q(24)
			Case GridStringId.MenuFooterAverage
				Return Q(25)
			Case GridStringId.MenuFooterNone
				Return Q(26)
			Case CType(76, GridStringId)
				Return Q(27)
			Case CType(75, GridStringId)
				Return Q(28)
			Case CType(77, GridStringId)
				Return Q(29)
			Case CType(91, GridStringId)
				Return Q(30)
			Case GridStringId.PopupFilterAll
				Return Q(31)
			Case GridStringId.PopupFilterCustom
				Return Q(32)
			Case GridStringId.PopupFilterBlanks
				Return Q(33)
			Case GridStringId.PopupFilterNonBlanks
				Return Q(34)
			Case GridStringId.CustomizationCaption
				' CustomizationCaption reuses index 17, the same index as MenuColumnFilter.
				Return Q(17)
			Case GridStringId.CustomFilterDialogConditionBlanks
				Return Q(43)
			Case GridStringId.CustomFilterDialogConditionEQU
				Return Q(35)
			Case GridStringId.CustomFilterDialogConditionGT
				Return Q(36)
			Case GridStringId.CustomFilterDialogConditionGTE
				Return Q(37)
			Case GridStringId.CustomFilterDialogConditionLike
				Return Q(38)
			Case GridStringId.CustomFilterDialogConditionLT
				Return Q(39)
			Case GridStringId.CustomFilterDialogConditionLTE
				Return Q(40)
			Case GridStringId.CustomFilterDialogConditionNEQ
				Return Q(41)
			Case GridStringId.CustomFilterDialogConditionNotLike
				Return Q(42)
			Case GridStringId.CustomFilterDialogConditionNonBlanks
				Return Q(44)
			' Indices 12 and 45 serve as the OK and Cancel texts in all three localizers,
			' including raw ids 103 and 104 below.
			Case GridStringId.CustomFilterDialogOkButton
				Return Q(12)
			Case GridStringId.CustomFilterDialogCancelButton
				Return Q(45)
			Case GridStringId.CustomFilterDialogRadioAnd
				Return Q(46)
			Case GridStringId.CustomFilterDialogRadioOr
				Return Q(47)
			Case GridStringId.CustomFilterDialogCaption
				Return Q(48)
			Case GridStringId.CustomFilterDialogFormCaption
				Return Q(451)
			Case CType(105, GridStringId)
				Return Q(454)
			Case CType(104, GridStringId)
				Return Q(45)
			Case CType(106, GridStringId)
				Return Q(453)
			Case CType(103, GridStringId)
				Return Q(12)
			Case CType(98, GridStringId)
				' Raw id 98 shares index 453 with raw id 106.
				Return Q(453)
			Case GridStringId.FilterPanelCustomizeButton
				Return Q(491)
			Case CType(87, GridStringId)
				Return Q(584)
			Case CType(88, GridStringId)
				Return Q(585)
			Case CType(89, GridStringId)
				Return Q(586)
			Case CType(86, GridStringId)
				Return Q(209)
			Case CType(64, GridStringId)
				Return Q(658)
			Case CType(65, GridStringId)
				' Raw id 65 shares index 26 with MenuFooterNone.
				Return Q(26)
			Case CType(66, GridStringId)
				Return Q(654)
			Case CType(67, GridStringId)
				Return Q(655)
			Case CType(68, GridStringId)
				Return Q(656)
			Case CType(69, GridStringId)
				Return Q(657)
			Case CType(79, GridStringId)
				Return Q(660)
			Case CType(78, GridStringId)
				Return Q(659)
			Case Else
				' Unlisted ids are written to debug output together with the id, then fall out of
				' the Select to the fallback below.
				Debug.Print("Localizer to be completed:" & id)
		End Select
		' Every unlisted grid id yields a single period; MyBase is never called, so the base
		' class's text is not used.
		Return "."
	End Function
End Class
''' <summary>
''' Print preview captions; only the ids listed below get a text from Q, and all others fall through
''' to the three-period fallback.
''' </summary>
Public Class GermanPrintLocalizer
	Inherits DevExpress.XtraPrinting.Localization.PreviewLocalizer
	Public Overrides Function GetLocalizedString(ByVal id As DevExpress.XtraPrinting.Localization.PreviewStringId) As String
		Select Case id
			Case CType(48, PreviewStringId)
				Return Q(702)
			Case CType(49, PreviewStringId)
				Return Q(703)
			Case CType(110, PreviewStringId)
				Return Q(704)
			Case CType(88, PreviewStringId)
				Return Q(705)
			Case CType(89, PreviewStringId)
				Return Q(706)
			Case CType(239, PreviewStringId)
				Return Q(707)
			Case CType(240, PreviewStringId)
				Return Q(708)
			Case CType(241, PreviewStringId)
				Return Q(709)
			Case CType(242, PreviewStringId)
				Return Q(710)
			Case PreviewStringId.Button_Cancel
				Return Q(45)
			Case CType(253, PreviewStringId)
				Return Q(711)
			Case CType(254, PreviewStringId)
				Return Q(712)
			Case CType(255, PreviewStringId)
				Return Q(713)
			Case CType(256, PreviewStringId)
				Return Q(714)
			Case CType(257, PreviewStringId)
				Return Q(715)
			Case PreviewStringId.Button_Ok
				Return Q(12)
			Case CType(109, PreviewStringId)
				' Raw id 109 returns an empty string, unlike unlisted ids, which get three
				' periods.
				Return ""
			Case CType(182, PreviewStringId)
				Return Q(716)
			Case Else
				Debug.Print("Localizer to be completed:" & id)
		End Select
		' Fallback for every unlisted preview id.
		Return "..."
	End Function
End Class
''' <summary>
''' Editor captions, mostly given as raw ids; unlisted ids fall through to an empty string.
''' </summary>
Public Class GermanEditorsLocalizer
	Inherits DevExpress.XtraEditors.Controls.Localizer
	Public Overrides Function GetLocalizedString(ByVal id As DevExpress.XtraEditors.Controls.StringId) As String
		Select Case id
			Case StringId.DateEditToday
				Return Q(334)
			Case StringId.DateEditClear
				Return Q(335)
			' Raw ids 59 to 71 are listed out of numeric order; each maps to its own index in the
			' run 336 to 347, except 61, which maps to 440.
			Case CType(63, StringId)
				Return Q(336)
			Case CType(60, StringId)
				Return Q(337)
			Case CType(65, StringId)
				Return Q(338)
			Case CType(62, StringId)
				Return Q(339)
			Case CType(59, StringId)
				Return Q(340)
			Case CType(64, StringId)
				Return Q(341)
			Case CType(61, StringId)
				Return Q(440)
			Case CType(68, StringId)
				Return Q(342)
			Case CType(67, StringId)
				Return Q(343)
			Case CType(70, StringId)
				Return Q(344)
			Case CType(69, StringId)
				Return Q(345)
			Case CType(71, StringId)
				Return Q(346)
			Case CType(66, StringId)
				Return Q(347)
			Case CType(44, StringId)
				Return Q(360)
			Case CType(46, StringId)
				Return Q(361)
			Case CType(45, StringId)
				Return Q(362)
			Case CType(79, StringId)
				Return Q(455)
			Case CType(80, StringId)
				Return Q(456)
			Case CType(81, StringId)
				Return Q(457)
			Case CType(82, StringId)
				Return Q(458)
			Case CType(83, StringId)
				Return Q(459)
			Case CType(95, StringId)
				Return Q(460)
			Case CType(96, StringId)
				Return Q(461)
			Case CType(84, StringId)
				Return Q(462)
			Case CType(85, StringId)
				Return Q(463)
			Case CType(86, StringId)
				Return Q(464)
			Case CType(87, StringId)
				Return Q(465)
			Case CType(88, StringId)
				Return Q(466)
			Case CType(89, StringId)
				Return Q(467)
			Case CType(90, StringId)
				Return Q(468)
			Case CType(91, StringId)
				Return Q(469)
			Case CType(92, StringId)
				Return Q(470)
			Case CType(93, StringId)
				Return Q(471)
			Case CType(94, StringId)
				Return Q(472)
			Case CType(97, StringId)
				Return Q(473)
			Case CType(98, StringId)
				Return Q(474)
			Case CType(101, StringId)
				Return Q(475)
			Case CType(75, StringId)
				Return Q(476)
			Case CType(76, StringId)
				Return Q(477)
			Case CType(77, StringId)
				Return Q(478)
			Case CType(78, StringId)
				Return Q(479)
			Case CType(104, StringId)
				Return Q(480)
			Case CType(102, StringId)
				Return Q(481)
			Case CType(103, StringId)
				Return Q(482)
			Case CType(105, StringId)
				Return Q(483)
			Case CType(110, StringId)
				Return Q(484)
			Case CType(111, StringId)
				Return Q(485)
			Case CType(112, StringId)
				Return Q(486)
			Case CType(108, StringId)
				Return Q(487)
			Case CType(106, StringId)
				Return Q(488)
			Case CType(107, StringId)
				Return Q(489)
			Case CType(109, StringId)
				Return Q(490)
			Case CType(251, StringId)
				' Fifteen texts, indices 661 to 675 in order, are joined by a vertical bar into
				' one value; a bar inside any of those texts would add an extra field to it.
				Return Q(661) & "|" & Q(662) & "|" & Q(663) & "|" & Q(664) & "|" & Q(665) & "|" & Q(666) & "|" & Q(667) & "|" & Q(668) & "|" & Q(669) & "|" & Q(670) & "|" & Q(671) & "|" & Q(672) & "|" & Q(673) & "|" & Q(674) & "|" & Q(675)
			Case StringId.OK
				Return Q(12)
			Case StringId.Cancel
				Return Q(45)
			Case Else
				Debug.Print("Localizer to be completed:" & id)
		End Select
		' Unlisted editor ids get an empty string rather than a placeholder.
		Return ""
	End Function
End Class
