Partial Class uctlGridView
    Inherits uctlViewBase

    Friend WithEvents GridEX2 As Janus.Windows.GridEX.GridEX
    Friend WithEvents GridEX1 As Janus.Windows.GridEX.GridEX

    Dim components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(uctlGridView))
        GridEXLayout3 = New Janus.Windows.GridEX.GridEXLayout
        Me.GridEX2 = New Janus.Windows.GridEX.GridEX
        Me.GridEX1 = New Janus.Windows.GridEX.GridEX
        CType(Me.GridEX2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridEX2
        '
        Me.GridEX2.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEX2.AlternatingColors = True
        Me.GridEX2.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridEX2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridEX2.ColumnAutoResize = True
        Me.GridEX2.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEX2.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEX2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX2.GridLineColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.GridEX2.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.GridEX2.GroupByBoxVisible = False
        GridEXLayout2.Description = "The Office 2003 look"
        GridEXLayout2.IsCurrentLayout = True
        GridEXLayout2.Key = "Office2003"
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Caption>Drive</Caption><ColumnSets Collection=""tr" & _
            "ue""><ColumnSet0 ID=""ColumnSet1""><Key>ColumnSet1</Key><Position>0</Position><Column" & _
            "Width0>100</ColumnWidth0><ColumnWidth1>100</ColumnWidth1></ColumnSet0></ColumnSets" & _
            "><Columns Collection=""true""><Column0 ID=""DriveLetter""><Caption>Drive Letter</Capt" & _
            "ion><DataMember>DriveLetter</DataMember><Key>DriveLetter</Key><Position>0</Positio" & _
            "n><Width>76</Width><HeaderStyleIndex>0</HeaderStyleIndex></Column0><Column1 ID=""V" & _
            "olName""><Caption>Volume Name</Caption><DataMember>VolName</DataMember><Key>VolName" & _
            "</Key><Position>1</Position><Width>218</Width><HeaderStyleIndex>0</HeaderStyleInde" & _
            "x></Column1><Column2 ID=""DriveSize""><Caption>Size</Caption><DataMember>DriveSize<" & _
            "/DataMember><DefaultGroupFormatString>#,##0.00</DefaultGroupFormatString><FormatSt" & _
            "ring>#,##0.00 GB</FormatString><Key>DriveSize</Key><Position>2</Position><Width>1" & _
            "09</Width><HeaderStyleIndex>0</HeaderStyleIndex></Column2><Column3 ID=""PercentUse" & _
            "d""><Caption>% Used</Caption><DataMember>PercentUsed</DataMember><Key>PercentUsed<" & _
            "/Key><Position>3</Position><Width>54</Width><HeaderStyleIndex>0</HeaderStyleIndex>" & _
            "</Column3><Column4 ID=""DriveFreeSpace""><Caption>Free Space</Caption><DataMember>" & _
            "DriveFreeSpace</DataMember><DefaultGroupFormatString /><FormatString>#,##0.00 GB</" & _
            "FormatString><Key>DriveFreeSpace</Key><Position>4</Position><Width>110</Width><Hea" & _
            "derStyleIndex>0</HeaderStyleIndex></Column4><Column5 ID=""PercentFree""><Caption>% " & _
            "Free</Caption><DataMember>PercentFree</DataMember><Key>PercentFree</Key><Position>" & _
            "5</Position><Width>55</Width><HeaderStyleIndex>0</HeaderStyleIndex></Column5></Col" & _
            "umns><GroupCondition ID="""" /><Key>Drive</Key></RootTable><FormatStyles Collection" & _
            "=""true""><Style0 ID=""Header2003""><Appearance>RaisedLight</Appearance><BackColor>20" & _
            "9, 227, 251</BackColor><ForeColor>50, 74, 102</ForeColor><Key>Header2003</Key><Bac" & _
            "kColorGradient>129, 169, 226</BackColorGradient><BackgroundGradientMode>Vertical</" & _
            "BackgroundGradientMode></Style0></FormatStyles><AlternatingRowFormatStyle><BackCol" & _
            "or>209, 227, 251</BackColor><PredefinedStyle>AlternatingRowFormatStyle</Predefined" & _
            "Style></AlternatingRowFormatStyle><WatermarkImage /><AlternatingColors>True</Alter" & _
            "natingColors><GridLineColor>166, 189, 220</GridLineColor><GridLineStyle>Solid</Gri" & _
            "dLineStyle><ThemedAreas>ScrollBars, EditControls, TreeGliphs, ControlBorder, Cards" & _
            "</ThemedAreas><Font>Tahoma, 8.25pt</Font><AllowEdit>False</AllowEdit><ColumnAutoRe" & _
            "size>True</ColumnAutoResize><GroupByBoxVisible>False</GroupByBoxVisible></GridEXLa" & _
            "youtData>"
        Me.GridEX2.Layouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {GridEXLayout2})
        Me.GridEX2.Location = New System.Drawing.Point(0, 0)
        Me.GridEX2.Name = "GridEX2"
        Me.GridEX2.Size = New System.Drawing.Size(624, 120)
        Me.GridEX2.TabIndex = 8
        Me.GridEX2.ThemedAreas = CType(((((Janus.Windows.GridEX.ThemedArea.ScrollBars Or Janus.Windows.GridEX.ThemedArea.EditControls) _
                    Or Janus.Windows.GridEX.ThemedArea.TreeGliphs) _
                    Or Janus.Windows.GridEX.ThemedArea.ControlBorder) _
                    Or Janus.Windows.GridEX.ThemedArea.Cards), Janus.Windows.GridEX.ThemedArea)
        '
        'GridEX1
        '
        Me.GridEX1.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEX1.AlternatingColors = True
        Me.GridEX1.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridEX1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridEX1.ColumnAutoResize = True
        Me.GridEX1.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        GridEXLayout3.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream", CType(resources.GetObject("resource"), System.Windows.Forms.ImageListStreamer))})
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><Caption>Drive</Caption><ColumnSets Collection=""tr" & _
            "ue""><ColumnSet0 ID=""ColumnSet1""><Key>ColumnSet1</Key><Position>0</Position><Colu" & _
            "mnWidth0>100</ColumnWidth0><ColumnWidth1>100</ColumnWidth1></ColumnSet0></ColumnS" & _
            "ets><Columns Collection=""true""><Column0 ID=""Icon""><ColumnType>Image</ColumnTyp" & _
            "e><DataMember>icon</DataMember><Key>Icon</Key><Position>0</Position><Width>21</Wi" & _
            "dth><HeaderStyleIndex>0</HeaderStyleIndex></Column0><Column1 ID=""Path""><Caption>D" & _
            "irectory Location</Caption><DataMember>DirLocation</DataMember><Key>Path</Key><Pos" & _
            "ition>1</Position><Width>436</Width><HeaderStyleIndex>0</HeaderStyleIndex></Column" & _
            "1><Column2 ID=""Size""><Caption>Size</Caption><DataMember>Size</DataMember><Default" & _
            "GroupFormatString /><Key>Size</Key><Position>2</Position><Width>110</Width><Header" & _
            "StyleIndex>0</HeaderStyleIndex></Column2><Column3 ID=""Percent""><Caption>% Used</C" & _
            "aption><DataMember>PercentUsed</DataMember><DefaultGroupFormatString /><FormatStri" & _
            "ng>Percent</FormatString><Key>Percent</Key><Position>3</Position><Width>55</Width>" & _
            "<HeaderStyleIndex>0</HeaderStyleIndex></Column3></Columns><GroupCondition ID="""" />" & _
            "<Key>Files</Key></RootTable><FormatStyles Collection=""true""><Style0 ID=""Header2003" & _
            """><Appearance>RaisedLight</Appearance><BackColor>209, 227, 251</BackColor><ForeCo" & _
            "lor>50, 74, 102</ForeColor><Key>Header2003</Key><BackColorGradient>129, 169, 226</" & _
            "BackColorGradient><BackgroundGradientMode>Vertical</BackgroundGradientMode></Style" & _
            "0></FormatStyles><ImageList.ColorDepth>Depth8Bit</ImageList.ColorDepth><ImageList." & _
            "ImageSize>16, 16</ImageList.ImageSize><ImageList.ImageStream Reference=""GridEXLa" & _
            "youtData.ImageList.ImageStream"" /><ImageList.TransparentColor>Transparent</ImageLi" & _
            "st.TransparentColor></GridEXLayoutData>"
        Me.GridEX1.DesignTimeLayout = GridEXLayout3
        Me.GridEX1.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEX1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridEX1.GridLineColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.GridEX1.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.GridEX1.GroupByBoxVisible = False
        Me.GridEX1.ImageSource = Janus.Windows.GridEX.ImageSource.InternalImageList
        GridEXLayout1.Description = "The Office 2003 look"
        GridEXLayout1.IsCurrentLayout = True
        GridEXLayout1.Key = "Office2003"
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream", CType(resources.GetObject("resource1"), System.Windows.Forms.ImageListStreamer))})
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Caption>Drive</Caption><ColumnSets Collection=""tr" & _
            "ue""><ColumnSet0 ID=""ColumnSet1""><Key>ColumnSet1</Key><Position>0</Position><Colu" & _
            "mnWidth0>100</ColumnWidth0><ColumnWidth1>100</ColumnWidth1></ColumnSet0></ColumnS" & _
            "ets><Columns Collection=""true""><Column0 ID=""Icon""><ColumnType>Image</ColumnTyp" & _
            "e><DataMember>icon</DataMember><Key>Icon</Key><Position>0</Position><Width>21</Wi" & _
            "dth><HeaderStyleIndex>0</HeaderStyleIndex></Column0><Column1 ID=""Path""><Caption>D" & _
            "irectory Location</Caption><DataMember>DirLocation</DataMember><Key>Path</Key><Pos" & _
            "ition>1</Position><Width>436</Width><HeaderStyleIndex>0</HeaderStyleIndex></Column" & _
            "1><Column2 ID=""Size""><Caption>Size</Caption><DataMember>Size</DataMember><Default" & _
            "GroupFormatString /><Key>Size</Key><Position>2</Position><Width>110</Width><Header" & _
            "StyleIndex>0</HeaderStyleIndex></Column2><Column3 ID=""Percent""><Caption>% Used</C" & _
            "aption><DataMember>PercentUsed</DataMember><DefaultGroupFormatString /><FormatStri" & _
            "ng>Percent</FormatString><Key>Percent</Key><Position>3</Position><Width>55</Width>" & _
            "<HeaderStyleIndex>0</HeaderStyleIndex></Column3></Columns><GroupCondition ID="""" /" & _
            "><Key>Files</Key></RootTable><FormatStyles Collection=""true""><Style0 ID=""Header20" & _
            "03""><Appearance>RaisedLight</Appearance><BackColor>209, 227, 251</BackColor><ForeC" & _
            "olor>50, 74, 102</ForeColor><Key>Header2003</Key><BackColorGradient>129, 169, 226<" & _
            "/BackColorGradient><BackgroundGradientMode>Vertical</BackgroundGradientMode></Styl" & _
            "e0></FormatStyles><ImageList.ColorDepth>Depth8Bit</ImageList.ColorDepth><ImageList" & _
            ".ImageSize>16, 16</ImageList.ImageSize><ImageList.ImageStream Reference=""GridEXL" & _
            "ayoutData.ImageList.ImageStream"" /><ImageList.TransparentColor>Transparent</ImageL" & _
            "ist.TransparentColor><AlternatingRowFormatStyle><BackColor>209, 227, 251</BackColo" & _
            "r><PredefinedStyle>AlternatingRowFormatStyle</PredefinedStyle></AlternatingRowForm" & _
            "atStyle><WatermarkImage /><AlternatingColors>True</AlternatingColors><GridLineColo" & _
            "r>166, 189, 220</GridLineColor><GridLineStyle>Solid</GridLineStyle><ThemedAreas>Sc" & _
            "rollBars, EditControls, TreeGliphs, ControlBorder, Cards</ThemedAreas><Font>Tahoma" & _
            ", 8.25pt</Font><AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResiz" & _
            "e><GroupByBoxVisible>False</GroupByBoxVisible><ImageSource>InternalImageList</Imag" & _
            "eSource></GridEXLayoutData>"
        Me.GridEX1.Layouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {GridEXLayout1})
        Me.GridEX1.Location = New System.Drawing.Point(0, 120)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.Size = New System.Drawing.Size(624, 240)
        Me.GridEX1.TabIndex = 7
        Me.GridEX1.ThemedAreas = CType(((((Janus.Windows.GridEX.ThemedArea.ScrollBars Or Janus.Windows.GridEX.ThemedArea.EditControls) _
                    Or Janus.Windows.GridEX.ThemedArea.TreeGliphs) _
                    Or Janus.Windows.GridEX.ThemedArea.ControlBorder) _
                    Or Janus.Windows.GridEX.ThemedArea.Cards), Janus.Windows.GridEX.ThemedArea)
        '
        'uctlGridView
        '
        Me.Controls.Add(Me.GridEX2)
        Me.Controls.Add(Me.GridEX1)
        Me.Name = "uctlGridView"
        Me.Size = New System.Drawing.Size(624, 360)
        CType(Me.GridEX2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
