<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDebug
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDebug))
        Me.lstExecutar = New System.Windows.Forms.ListBox()
        Me.btnDebugRunQuit = New System.Windows.Forms.Button()
        Me.btnDebugRunTrace = New System.Windows.Forms.Button()
        Me.btnDebugRunFF = New System.Windows.Forms.Button()
        Me.btnDebugRunStep = New System.Windows.Forms.Button()
        Me.btnDebugRunRun = New System.Windows.Forms.Button()
        Me.chkDebugRunStepCPU = New System.Windows.Forms.CheckBox()
        Me.chkDebugRunStepTS = New System.Windows.Forms.CheckBox()
        Me.btnDebugBreakUnset = New System.Windows.Forms.Button()
        Me.btnDebugBreakSet = New System.Windows.Forms.Button()
        Me.lstDebugBreakList = New System.Windows.Forms.ListBox()
        Me.btnDebugBreakList = New System.Windows.Forms.Button()
        Me.btnDebugRunBreak = New System.Windows.Forms.Button()
        Me.btnDebugStateWtchRead = New System.Windows.Forms.Button()
        Me.btnDebugStateWtchWrite = New System.Windows.Forms.Button()
        Me.btnDebugStatePokeVal = New System.Windows.Forms.Button()
        Me.btnDebugStateEnterVal = New System.Windows.Forms.Button()
        Me.btnDebugStateWriteReg = New System.Windows.Forms.Button()
        Me.btnDebugStateUnassemble = New System.Windows.Forms.Button()
        Me.btnDebugStateWtchListRead = New System.Windows.Forms.Button()
        Me.lstDebugStateWtchList = New System.Windows.Forms.ListBox()
        Me.btnDebugStateWtchListWrite = New System.Windows.Forms.Button()
        Me.btnDebugStateMemory = New System.Windows.Forms.Button()
        Me.tabDebugLists = New System.Windows.Forms.TabControl()
        Me.tabDebugListsBreakpoints = New System.Windows.Forms.TabPage()
        Me.tabDebugListsWatching = New System.Windows.Forms.TabPage()
        Me.tabDebugListsMemory = New System.Windows.Forms.TabPage()
        Me.chkDebugStateMemoryLimpar = New System.Windows.Forms.CheckBox()
        Me.lstDebugStateMemory = New System.Windows.Forms.ListBox()
        Me.tabDebugListsGram = New System.Windows.Forms.TabPage()
        Me.chkDebugSticGramShot = New System.Windows.Forms.CheckBox()
        Me.btnDebugSticGramCopy = New System.Windows.Forms.Button()
        Me.txtDebugGram = New System.Windows.Forms.TextBox()
        Me.btnDebugSticGramText = New System.Windows.Forms.Button()
        Me.btnDebugSticGramShot = New System.Windows.Forms.Button()
        Me.chkDebugSticHaltIntrm = New System.Windows.Forms.CheckBox()
        Me.chkDebugSticHaltBusrq = New System.Windows.Forms.CheckBox()
        Me.btnDebugSticNonInterrupt = New System.Windows.Forms.Button()
        Me.chkDebugSticHaltBlanks = New System.Windows.Forms.CheckBox()
        Me.chkDebugSticFifoLoads = New System.Windows.Forms.CheckBox()
        Me.chkDebugSticDropRead = New System.Windows.Forms.CheckBox()
        Me.chkDebugSticDropWrite = New System.Windows.Forms.CheckBox()
        Me.tabDebugCommand = New System.Windows.Forms.TabControl()
        Me.tabDebugCommandRun = New System.Windows.Forms.TabPage()
        Me.tabDebugCommandState = New System.Windows.Forms.TabPage()
        Me.tabDebugCommandBreak = New System.Windows.Forms.TabPage()
        Me.tabDebugCommandStic = New System.Windows.Forms.TabPage()
        Me.tabDebugCommandHistory = New System.Windows.Forms.TabPage()
        Me.btnDebugHistoryMemLog = New System.Windows.Forms.Button()
        Me.btnDebugHistoryPrint = New System.Windows.Forms.Button()
        Me.chkDebugHistoryHistLog = New System.Windows.Forms.CheckBox()
        Me.btnDebugHistoryDump = New System.Windows.Forms.Button()
        Me.tabDebugCommandMisc = New System.Windows.Forms.TabPage()
        Me.chkDebugMiscLookSymbol = New System.Windows.Forms.CheckBox()
        Me.txtDebugMiscLookSymbol = New System.Windows.Forms.TextBox()
        Me.btnDebugMiscLookSymbol = New System.Windows.Forms.Button()
        Me.txtDebugMiscExecScript = New System.Windows.Forms.TextBox()
        Me.btnDebugMiscExecScript = New System.Windows.Forms.Button()
        Me.txtDebugMiscLoadSymbol = New System.Windows.Forms.TextBox()
        Me.btnDebugMiscLoadSymbol = New System.Windows.Forms.Button()
        Me.grpDebugMiscOutFormat = New System.Windows.Forms.GroupBox()
        Me.rdbDebugMiscOutFormat1 = New System.Windows.Forms.RadioButton()
        Me.rdbDebugMiscOutFormat4 = New System.Windows.Forms.RadioButton()
        Me.rdbDebugMiscOutFormat2 = New System.Windows.Forms.RadioButton()
        Me.rdbDebugMiscOutFormat3 = New System.Windows.Forms.RadioButton()
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.tipDebug = New System.Windows.Forms.ToolTip(Me.components)
        Me.menDebugBotoes = New System.Windows.Forms.ToolStrip()
        Me.menDebugBotoesCancela = New System.Windows.Forms.ToolStripButton()
        Me.menSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblDebugParm1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtDebugParm1 = New System.Windows.Forms.ToolStripTextBox()
        Me.lblDebugParm2 = New System.Windows.Forms.ToolStripLabel()
        Me.txtDebugParm2 = New System.Windows.Forms.ToolStripTextBox()
        Me.tabDebugLists.SuspendLayout()
        Me.tabDebugListsBreakpoints.SuspendLayout()
        Me.tabDebugListsWatching.SuspendLayout()
        Me.tabDebugListsMemory.SuspendLayout()
        Me.tabDebugListsGram.SuspendLayout()
        Me.tabDebugCommand.SuspendLayout()
        Me.tabDebugCommandRun.SuspendLayout()
        Me.tabDebugCommandState.SuspendLayout()
        Me.tabDebugCommandBreak.SuspendLayout()
        Me.tabDebugCommandStic.SuspendLayout()
        Me.tabDebugCommandHistory.SuspendLayout()
        Me.tabDebugCommandMisc.SuspendLayout()
        Me.grpDebugMiscOutFormat.SuspendLayout()
        Me.menDebugBotoes.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstExecutar
        '
        Me.lstExecutar.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.lstExecutar.FormattingEnabled = True
        Me.lstExecutar.ItemHeight = 14
        Me.lstExecutar.Location = New System.Drawing.Point(16, 344)
        Me.lstExecutar.Name = "lstExecutar"
        Me.lstExecutar.Size = New System.Drawing.Size(1100, 256)
        Me.lstExecutar.TabIndex = 3
        '
        'btnDebugRunQuit
        '
        Me.btnDebugRunQuit.Location = New System.Drawing.Point(128, 72)
        Me.btnDebugRunQuit.Name = "btnDebugRunQuit"
        Me.btnDebugRunQuit.Size = New System.Drawing.Size(96, 40)
        Me.btnDebugRunQuit.TabIndex = 5
        Me.btnDebugRunQuit.Text = "Quit"
        Me.btnDebugRunQuit.UseVisualStyleBackColor = True
        '
        'btnDebugRunTrace
        '
        Me.btnDebugRunTrace.Location = New System.Drawing.Point(368, 16)
        Me.btnDebugRunTrace.Name = "btnDebugRunTrace"
        Me.btnDebugRunTrace.Size = New System.Drawing.Size(96, 40)
        Me.btnDebugRunTrace.TabIndex = 3
        Me.btnDebugRunTrace.Tag = ""
        Me.btnDebugRunTrace.Text = "Trace"
        Me.btnDebugRunTrace.UseVisualStyleBackColor = True
        '
        'btnDebugRunFF
        '
        Me.btnDebugRunFF.Location = New System.Drawing.Point(240, 16)
        Me.btnDebugRunFF.Name = "btnDebugRunFF"
        Me.btnDebugRunFF.Size = New System.Drawing.Size(112, 40)
        Me.btnDebugRunFF.TabIndex = 2
        Me.btnDebugRunFF.Tag = ""
        Me.btnDebugRunFF.Text = "Fast Forward"
        Me.btnDebugRunFF.UseVisualStyleBackColor = True
        '
        'btnDebugRunStep
        '
        Me.btnDebugRunStep.Location = New System.Drawing.Point(128, 16)
        Me.btnDebugRunStep.Name = "btnDebugRunStep"
        Me.btnDebugRunStep.Size = New System.Drawing.Size(96, 40)
        Me.btnDebugRunStep.TabIndex = 1
        Me.btnDebugRunStep.Tag = ""
        Me.btnDebugRunStep.Text = "Step"
        Me.btnDebugRunStep.UseVisualStyleBackColor = True
        '
        'btnDebugRunRun
        '
        Me.btnDebugRunRun.Location = New System.Drawing.Point(16, 16)
        Me.btnDebugRunRun.Name = "btnDebugRunRun"
        Me.btnDebugRunRun.Size = New System.Drawing.Size(96, 40)
        Me.btnDebugRunRun.TabIndex = 0
        Me.btnDebugRunRun.Tag = ""
        Me.btnDebugRunRun.Text = "Run"
        Me.btnDebugRunRun.UseVisualStyleBackColor = True
        '
        'chkDebugRunStepCPU
        '
        Me.chkDebugRunStepCPU.AutoSize = True
        Me.chkDebugRunStepCPU.Location = New System.Drawing.Point(16, 160)
        Me.chkDebugRunStepCPU.Name = "chkDebugRunStepCPU"
        Me.chkDebugRunStepCPU.Size = New System.Drawing.Size(124, 19)
        Me.chkDebugRunStepCPU.TabIndex = 7
        Me.chkDebugRunStepCPU.Text = "CPU Read/Write"
        Me.chkDebugRunStepCPU.UseVisualStyleBackColor = True
        '
        'chkDebugRunStepTS
        '
        Me.chkDebugRunStepTS.AutoSize = True
        Me.chkDebugRunStepTS.Checked = True
        Me.chkDebugRunStepTS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDebugRunStepTS.Location = New System.Drawing.Point(16, 136)
        Me.chkDebugRunStepTS.Name = "chkDebugRunStepTS"
        Me.chkDebugRunStepTS.Size = New System.Drawing.Size(124, 19)
        Me.chkDebugRunStepTS.TabIndex = 6
        Me.chkDebugRunStepTS.Text = "Show Timestamp"
        Me.chkDebugRunStepTS.UseVisualStyleBackColor = True
        '
        'btnDebugBreakUnset
        '
        Me.btnDebugBreakUnset.Location = New System.Drawing.Point(128, 16)
        Me.btnDebugBreakUnset.Name = "btnDebugBreakUnset"
        Me.btnDebugBreakUnset.Size = New System.Drawing.Size(96, 40)
        Me.btnDebugBreakUnset.TabIndex = 1
        Me.btnDebugBreakUnset.Text = "Unset"
        Me.btnDebugBreakUnset.UseVisualStyleBackColor = True
        '
        'btnDebugBreakSet
        '
        Me.btnDebugBreakSet.Location = New System.Drawing.Point(16, 16)
        Me.btnDebugBreakSet.Name = "btnDebugBreakSet"
        Me.btnDebugBreakSet.Size = New System.Drawing.Size(96, 40)
        Me.btnDebugBreakSet.TabIndex = 0
        Me.btnDebugBreakSet.Text = "Set"
        Me.btnDebugBreakSet.UseVisualStyleBackColor = True
        '
        'lstDebugBreakList
        '
        Me.lstDebugBreakList.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.lstDebugBreakList.FormattingEnabled = True
        Me.lstDebugBreakList.ItemHeight = 14
        Me.lstDebugBreakList.Location = New System.Drawing.Point(16, 72)
        Me.lstDebugBreakList.Name = "lstDebugBreakList"
        Me.lstDebugBreakList.Size = New System.Drawing.Size(560, 158)
        Me.lstDebugBreakList.TabIndex = 1
        '
        'btnDebugBreakList
        '
        Me.btnDebugBreakList.Location = New System.Drawing.Point(16, 16)
        Me.btnDebugBreakList.Name = "btnDebugBreakList"
        Me.btnDebugBreakList.Size = New System.Drawing.Size(96, 40)
        Me.btnDebugBreakList.TabIndex = 0
        Me.btnDebugBreakList.Text = "List"
        Me.btnDebugBreakList.UseVisualStyleBackColor = True
        '
        'btnDebugRunBreak
        '
        Me.btnDebugRunBreak.Location = New System.Drawing.Point(16, 72)
        Me.btnDebugRunBreak.Name = "btnDebugRunBreak"
        Me.btnDebugRunBreak.Size = New System.Drawing.Size(96, 40)
        Me.btnDebugRunBreak.TabIndex = 4
        Me.btnDebugRunBreak.Text = "Break"
        Me.btnDebugRunBreak.UseVisualStyleBackColor = True
        '
        'btnDebugStateWtchRead
        '
        Me.btnDebugStateWtchRead.Location = New System.Drawing.Point(184, 128)
        Me.btnDebugStateWtchRead.Name = "btnDebugStateWtchRead"
        Me.btnDebugStateWtchRead.Size = New System.Drawing.Size(152, 40)
        Me.btnDebugStateWtchRead.TabIndex = 5
        Me.btnDebugStateWtchRead.Text = "Read Watching"
        Me.btnDebugStateWtchRead.UseVisualStyleBackColor = True
        '
        'btnDebugStateWtchWrite
        '
        Me.btnDebugStateWtchWrite.Location = New System.Drawing.Point(16, 128)
        Me.btnDebugStateWtchWrite.Name = "btnDebugStateWtchWrite"
        Me.btnDebugStateWtchWrite.Size = New System.Drawing.Size(152, 40)
        Me.btnDebugStateWtchWrite.TabIndex = 4
        Me.btnDebugStateWtchWrite.Text = "Write Watching"
        Me.btnDebugStateWtchWrite.UseVisualStyleBackColor = True
        '
        'btnDebugStatePokeVal
        '
        Me.btnDebugStatePokeVal.Location = New System.Drawing.Point(184, 72)
        Me.btnDebugStatePokeVal.Name = "btnDebugStatePokeVal"
        Me.btnDebugStatePokeVal.Size = New System.Drawing.Size(152, 40)
        Me.btnDebugStatePokeVal.TabIndex = 3
        Me.btnDebugStatePokeVal.Text = "Poke Value"
        Me.btnDebugStatePokeVal.UseVisualStyleBackColor = True
        '
        'btnDebugStateEnterVal
        '
        Me.btnDebugStateEnterVal.Location = New System.Drawing.Point(16, 72)
        Me.btnDebugStateEnterVal.Name = "btnDebugStateEnterVal"
        Me.btnDebugStateEnterVal.Size = New System.Drawing.Size(152, 40)
        Me.btnDebugStateEnterVal.TabIndex = 2
        Me.btnDebugStateEnterVal.Text = "Enter Value"
        Me.btnDebugStateEnterVal.UseVisualStyleBackColor = True
        '
        'btnDebugStateWriteReg
        '
        Me.btnDebugStateWriteReg.Location = New System.Drawing.Point(184, 16)
        Me.btnDebugStateWriteReg.Name = "btnDebugStateWriteReg"
        Me.btnDebugStateWriteReg.Size = New System.Drawing.Size(152, 40)
        Me.btnDebugStateWriteReg.TabIndex = 1
        Me.btnDebugStateWriteReg.Text = "Write to Register"
        Me.btnDebugStateWriteReg.UseVisualStyleBackColor = True
        '
        'btnDebugStateUnassemble
        '
        Me.btnDebugStateUnassemble.Location = New System.Drawing.Point(16, 16)
        Me.btnDebugStateUnassemble.Name = "btnDebugStateUnassemble"
        Me.btnDebugStateUnassemble.Size = New System.Drawing.Size(152, 40)
        Me.btnDebugStateUnassemble.TabIndex = 0
        Me.btnDebugStateUnassemble.Text = "Unassemble"
        Me.btnDebugStateUnassemble.UseVisualStyleBackColor = True
        '
        'btnDebugStateWtchListRead
        '
        Me.btnDebugStateWtchListRead.Location = New System.Drawing.Point(160, 16)
        Me.btnDebugStateWtchListRead.Name = "btnDebugStateWtchListRead"
        Me.btnDebugStateWtchListRead.Size = New System.Drawing.Size(128, 40)
        Me.btnDebugStateWtchListRead.TabIndex = 1
        Me.btnDebugStateWtchListRead.Text = "Read Watches" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "List"
        Me.btnDebugStateWtchListRead.UseVisualStyleBackColor = True
        '
        'lstDebugStateWtchList
        '
        Me.lstDebugStateWtchList.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.lstDebugStateWtchList.FormattingEnabled = True
        Me.lstDebugStateWtchList.ItemHeight = 14
        Me.lstDebugStateWtchList.Location = New System.Drawing.Point(16, 72)
        Me.lstDebugStateWtchList.Name = "lstDebugStateWtchList"
        Me.lstDebugStateWtchList.Size = New System.Drawing.Size(560, 158)
        Me.lstDebugStateWtchList.TabIndex = 2
        '
        'btnDebugStateWtchListWrite
        '
        Me.btnDebugStateWtchListWrite.Location = New System.Drawing.Point(16, 16)
        Me.btnDebugStateWtchListWrite.Name = "btnDebugStateWtchListWrite"
        Me.btnDebugStateWtchListWrite.Size = New System.Drawing.Size(128, 40)
        Me.btnDebugStateWtchListWrite.TabIndex = 0
        Me.btnDebugStateWtchListWrite.Text = "Write Watches" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "List"
        Me.btnDebugStateWtchListWrite.UseVisualStyleBackColor = True
        '
        'btnDebugStateMemory
        '
        Me.btnDebugStateMemory.Location = New System.Drawing.Point(16, 16)
        Me.btnDebugStateMemory.Name = "btnDebugStateMemory"
        Me.btnDebugStateMemory.Size = New System.Drawing.Size(96, 40)
        Me.btnDebugStateMemory.TabIndex = 0
        Me.btnDebugStateMemory.Text = "Memory"
        Me.btnDebugStateMemory.UseVisualStyleBackColor = True
        '
        'tabDebugLists
        '
        Me.tabDebugLists.Controls.Add(Me.tabDebugListsBreakpoints)
        Me.tabDebugLists.Controls.Add(Me.tabDebugListsWatching)
        Me.tabDebugLists.Controls.Add(Me.tabDebugListsMemory)
        Me.tabDebugLists.Controls.Add(Me.tabDebugListsGram)
        Me.tabDebugLists.Location = New System.Drawing.Point(520, 48)
        Me.tabDebugLists.Name = "tabDebugLists"
        Me.tabDebugLists.Padding = New System.Drawing.Point(10, 5)
        Me.tabDebugLists.SelectedIndex = 0
        Me.tabDebugLists.Size = New System.Drawing.Size(600, 280)
        Me.tabDebugLists.TabIndex = 2
        '
        'tabDebugListsBreakpoints
        '
        Me.tabDebugListsBreakpoints.BackColor = System.Drawing.Color.White
        Me.tabDebugListsBreakpoints.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDebugListsBreakpoints.Controls.Add(Me.btnDebugBreakList)
        Me.tabDebugListsBreakpoints.Controls.Add(Me.lstDebugBreakList)
        Me.tabDebugListsBreakpoints.Location = New System.Drawing.Point(4, 28)
        Me.tabDebugListsBreakpoints.Name = "tabDebugListsBreakpoints"
        Me.tabDebugListsBreakpoints.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDebugListsBreakpoints.Size = New System.Drawing.Size(592, 248)
        Me.tabDebugListsBreakpoints.TabIndex = 0
        Me.tabDebugListsBreakpoints.Text = "Breakpoints"
        '
        'tabDebugListsWatching
        '
        Me.tabDebugListsWatching.BackColor = System.Drawing.Color.White
        Me.tabDebugListsWatching.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDebugListsWatching.Controls.Add(Me.btnDebugStateWtchListRead)
        Me.tabDebugListsWatching.Controls.Add(Me.lstDebugStateWtchList)
        Me.tabDebugListsWatching.Controls.Add(Me.btnDebugStateWtchListWrite)
        Me.tabDebugListsWatching.Location = New System.Drawing.Point(4, 28)
        Me.tabDebugListsWatching.Name = "tabDebugListsWatching"
        Me.tabDebugListsWatching.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDebugListsWatching.Size = New System.Drawing.Size(592, 248)
        Me.tabDebugListsWatching.TabIndex = 1
        Me.tabDebugListsWatching.Text = "Write/Read Watching"
        '
        'tabDebugListsMemory
        '
        Me.tabDebugListsMemory.BackColor = System.Drawing.Color.White
        Me.tabDebugListsMemory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDebugListsMemory.Controls.Add(Me.chkDebugStateMemoryLimpar)
        Me.tabDebugListsMemory.Controls.Add(Me.lstDebugStateMemory)
        Me.tabDebugListsMemory.Controls.Add(Me.btnDebugStateMemory)
        Me.tabDebugListsMemory.Location = New System.Drawing.Point(4, 28)
        Me.tabDebugListsMemory.Name = "tabDebugListsMemory"
        Me.tabDebugListsMemory.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDebugListsMemory.Size = New System.Drawing.Size(592, 248)
        Me.tabDebugListsMemory.TabIndex = 2
        Me.tabDebugListsMemory.Text = "Memory Location"
        '
        'chkDebugStateMemoryLimpar
        '
        Me.chkDebugStateMemoryLimpar.AutoSize = True
        Me.chkDebugStateMemoryLimpar.Location = New System.Drawing.Point(144, 28)
        Me.chkDebugStateMemoryLimpar.Name = "chkDebugStateMemoryLimpar"
        Me.chkDebugStateMemoryLimpar.Size = New System.Drawing.Size(103, 19)
        Me.chkDebugStateMemoryLimpar.TabIndex = 1
        Me.chkDebugStateMemoryLimpar.Text = "Clear First"
        Me.chkDebugStateMemoryLimpar.UseVisualStyleBackColor = True
        '
        'lstDebugStateMemory
        '
        Me.lstDebugStateMemory.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.lstDebugStateMemory.FormattingEnabled = True
        Me.lstDebugStateMemory.ItemHeight = 14
        Me.lstDebugStateMemory.Location = New System.Drawing.Point(16, 72)
        Me.lstDebugStateMemory.Name = "lstDebugStateMemory"
        Me.lstDebugStateMemory.Size = New System.Drawing.Size(560, 158)
        Me.lstDebugStateMemory.TabIndex = 2
        '
        'tabDebugListsGram
        '
        Me.tabDebugListsGram.BackColor = System.Drawing.Color.White
        Me.tabDebugListsGram.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDebugListsGram.Controls.Add(Me.chkDebugSticGramShot)
        Me.tabDebugListsGram.Controls.Add(Me.btnDebugSticGramCopy)
        Me.tabDebugListsGram.Controls.Add(Me.txtDebugGram)
        Me.tabDebugListsGram.Controls.Add(Me.btnDebugSticGramText)
        Me.tabDebugListsGram.Controls.Add(Me.btnDebugSticGramShot)
        Me.tabDebugListsGram.Location = New System.Drawing.Point(4, 28)
        Me.tabDebugListsGram.Name = "tabDebugListsGram"
        Me.tabDebugListsGram.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDebugListsGram.Size = New System.Drawing.Size(592, 248)
        Me.tabDebugListsGram.TabIndex = 3
        Me.tabDebugListsGram.Text = "GRAM"
        '
        'chkDebugSticGramShot
        '
        Me.chkDebugSticGramShot.AutoSize = True
        Me.chkDebugSticGramShot.Checked = True
        Me.chkDebugSticGramShot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDebugSticGramShot.Location = New System.Drawing.Point(256, 28)
        Me.chkDebugSticGramShot.Name = "chkDebugSticGramShot"
        Me.chkDebugSticGramShot.Size = New System.Drawing.Size(96, 19)
        Me.chkDebugSticGramShot.TabIndex = 7
        Me.chkDebugSticGramShot.Text = "Open Image"
        Me.chkDebugSticGramShot.UseVisualStyleBackColor = True
        '
        'btnDebugSticGramCopy
        '
        Me.btnDebugSticGramCopy.Location = New System.Drawing.Point(480, 16)
        Me.btnDebugSticGramCopy.Name = "btnDebugSticGramCopy"
        Me.btnDebugSticGramCopy.Size = New System.Drawing.Size(96, 40)
        Me.btnDebugSticGramCopy.TabIndex = 2
        Me.btnDebugSticGramCopy.Text = "Copy to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clipboard"
        Me.btnDebugSticGramCopy.UseVisualStyleBackColor = True
        '
        'txtDebugGram
        '
        Me.txtDebugGram.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtDebugGram.Location = New System.Drawing.Point(16, 72)
        Me.txtDebugGram.Multiline = True
        Me.txtDebugGram.Name = "txtDebugGram"
        Me.txtDebugGram.ReadOnly = True
        Me.txtDebugGram.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDebugGram.Size = New System.Drawing.Size(560, 158)
        Me.txtDebugGram.TabIndex = 3
        Me.txtDebugGram.WordWrap = False
        '
        'btnDebugSticGramText
        '
        Me.btnDebugSticGramText.Location = New System.Drawing.Point(16, 16)
        Me.btnDebugSticGramText.Name = "btnDebugSticGramText"
        Me.btnDebugSticGramText.Size = New System.Drawing.Size(96, 40)
        Me.btnDebugSticGramText.TabIndex = 0
        Me.btnDebugSticGramText.Text = "GRAM Textual"
        Me.btnDebugSticGramText.UseVisualStyleBackColor = True
        '
        'btnDebugSticGramShot
        '
        Me.btnDebugSticGramShot.Location = New System.Drawing.Point(128, 16)
        Me.btnDebugSticGramShot.Name = "btnDebugSticGramShot"
        Me.btnDebugSticGramShot.Size = New System.Drawing.Size(96, 40)
        Me.btnDebugSticGramShot.TabIndex = 1
        Me.btnDebugSticGramShot.Text = "GRAM Snapshot"
        Me.btnDebugSticGramShot.UseVisualStyleBackColor = True
        '
        'chkDebugSticHaltIntrm
        '
        Me.chkDebugSticHaltIntrm.AutoSize = True
        Me.chkDebugSticHaltIntrm.Location = New System.Drawing.Point(192, 128)
        Me.chkDebugSticHaltIntrm.Name = "chkDebugSticHaltIntrm"
        Me.chkDebugSticHaltIntrm.Size = New System.Drawing.Size(173, 19)
        Me.chkDebugSticHaltIntrm.TabIndex = 6
        Me.chkDebugSticHaltIntrm.Text = "Halt on Dropped INTRM"
        Me.chkDebugSticHaltIntrm.UseVisualStyleBackColor = True
        '
        'chkDebugSticHaltBusrq
        '
        Me.chkDebugSticHaltBusrq.AutoSize = True
        Me.chkDebugSticHaltBusrq.Location = New System.Drawing.Point(192, 104)
        Me.chkDebugSticHaltBusrq.Name = "chkDebugSticHaltBusrq"
        Me.chkDebugSticHaltBusrq.Size = New System.Drawing.Size(173, 19)
        Me.chkDebugSticHaltBusrq.TabIndex = 4
        Me.chkDebugSticHaltBusrq.Text = "Halt on Dropped BUSRQ"
        Me.chkDebugSticHaltBusrq.UseVisualStyleBackColor = True
        '
        'btnDebugSticNonInterrupt
        '
        Me.btnDebugSticNonInterrupt.Location = New System.Drawing.Point(16, 16)
        Me.btnDebugSticNonInterrupt.Name = "btnDebugSticNonInterrupt"
        Me.btnDebugSticNonInterrupt.Size = New System.Drawing.Size(152, 40)
        Me.btnDebugSticNonInterrupt.TabIndex = 0
        Me.btnDebugSticNonInterrupt.Text = "Non-Interruptible" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Instruction"
        Me.btnDebugSticNonInterrupt.UseVisualStyleBackColor = True
        '
        'chkDebugSticHaltBlanks
        '
        Me.chkDebugSticHaltBlanks.AutoSize = True
        Me.chkDebugSticHaltBlanks.Location = New System.Drawing.Point(192, 80)
        Me.chkDebugSticHaltBlanks.Name = "chkDebugSticHaltBlanks"
        Me.chkDebugSticHaltBlanks.Size = New System.Drawing.Size(180, 19)
        Me.chkDebugSticHaltBlanks.TabIndex = 2
        Me.chkDebugSticHaltBlanks.Text = "Halting Display Blanks"
        Me.chkDebugSticHaltBlanks.UseVisualStyleBackColor = True
        '
        'chkDebugSticFifoLoads
        '
        Me.chkDebugSticFifoLoads.AutoSize = True
        Me.chkDebugSticFifoLoads.Location = New System.Drawing.Point(16, 128)
        Me.chkDebugSticFifoLoads.Name = "chkDebugSticFifoLoads"
        Me.chkDebugSticFifoLoads.Size = New System.Drawing.Size(138, 19)
        Me.chkDebugSticFifoLoads.TabIndex = 5
        Me.chkDebugSticFifoLoads.Text = "Video FIFO Loads"
        Me.chkDebugSticFifoLoads.UseVisualStyleBackColor = True
        '
        'chkDebugSticDropRead
        '
        Me.chkDebugSticDropRead.AutoSize = True
        Me.chkDebugSticDropRead.Location = New System.Drawing.Point(16, 104)
        Me.chkDebugSticDropRead.Name = "chkDebugSticDropRead"
        Me.chkDebugSticDropRead.Size = New System.Drawing.Size(117, 19)
        Me.chkDebugSticDropRead.TabIndex = 3
        Me.chkDebugSticDropRead.Text = "Dropped Reads"
        Me.chkDebugSticDropRead.UseVisualStyleBackColor = True
        '
        'chkDebugSticDropWrite
        '
        Me.chkDebugSticDropWrite.AutoSize = True
        Me.chkDebugSticDropWrite.Location = New System.Drawing.Point(16, 80)
        Me.chkDebugSticDropWrite.Name = "chkDebugSticDropWrite"
        Me.chkDebugSticDropWrite.Size = New System.Drawing.Size(124, 19)
        Me.chkDebugSticDropWrite.TabIndex = 1
        Me.chkDebugSticDropWrite.Text = "Dropped Writes"
        Me.chkDebugSticDropWrite.UseVisualStyleBackColor = True
        '
        'tabDebugCommand
        '
        Me.tabDebugCommand.Controls.Add(Me.tabDebugCommandRun)
        Me.tabDebugCommand.Controls.Add(Me.tabDebugCommandState)
        Me.tabDebugCommand.Controls.Add(Me.tabDebugCommandBreak)
        Me.tabDebugCommand.Controls.Add(Me.tabDebugCommandStic)
        Me.tabDebugCommand.Controls.Add(Me.tabDebugCommandHistory)
        Me.tabDebugCommand.Controls.Add(Me.tabDebugCommandMisc)
        Me.tabDebugCommand.Location = New System.Drawing.Point(16, 48)
        Me.tabDebugCommand.Name = "tabDebugCommand"
        Me.tabDebugCommand.Padding = New System.Drawing.Point(10, 5)
        Me.tabDebugCommand.SelectedIndex = 0
        Me.tabDebugCommand.Size = New System.Drawing.Size(488, 280)
        Me.tabDebugCommand.TabIndex = 1
        '
        'tabDebugCommandRun
        '
        Me.tabDebugCommandRun.BackColor = System.Drawing.Color.White
        Me.tabDebugCommandRun.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDebugCommandRun.Controls.Add(Me.btnDebugRunQuit)
        Me.tabDebugCommandRun.Controls.Add(Me.btnDebugRunRun)
        Me.tabDebugCommandRun.Controls.Add(Me.btnDebugRunTrace)
        Me.tabDebugCommandRun.Controls.Add(Me.btnDebugRunBreak)
        Me.tabDebugCommandRun.Controls.Add(Me.chkDebugRunStepTS)
        Me.tabDebugCommandRun.Controls.Add(Me.btnDebugRunFF)
        Me.tabDebugCommandRun.Controls.Add(Me.chkDebugRunStepCPU)
        Me.tabDebugCommandRun.Controls.Add(Me.btnDebugRunStep)
        Me.tabDebugCommandRun.Location = New System.Drawing.Point(4, 28)
        Me.tabDebugCommandRun.Name = "tabDebugCommandRun"
        Me.tabDebugCommandRun.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDebugCommandRun.Size = New System.Drawing.Size(480, 248)
        Me.tabDebugCommandRun.TabIndex = 0
        Me.tabDebugCommandRun.Text = "Run"
        '
        'tabDebugCommandState
        '
        Me.tabDebugCommandState.BackColor = System.Drawing.Color.White
        Me.tabDebugCommandState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDebugCommandState.Controls.Add(Me.btnDebugStateWtchRead)
        Me.tabDebugCommandState.Controls.Add(Me.btnDebugStateUnassemble)
        Me.tabDebugCommandState.Controls.Add(Me.btnDebugStateWtchWrite)
        Me.tabDebugCommandState.Controls.Add(Me.btnDebugStateWriteReg)
        Me.tabDebugCommandState.Controls.Add(Me.btnDebugStatePokeVal)
        Me.tabDebugCommandState.Controls.Add(Me.btnDebugStateEnterVal)
        Me.tabDebugCommandState.Location = New System.Drawing.Point(4, 28)
        Me.tabDebugCommandState.Name = "tabDebugCommandState"
        Me.tabDebugCommandState.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDebugCommandState.Size = New System.Drawing.Size(480, 248)
        Me.tabDebugCommandState.TabIndex = 1
        Me.tabDebugCommandState.Text = "State"
        '
        'tabDebugCommandBreak
        '
        Me.tabDebugCommandBreak.BackColor = System.Drawing.Color.White
        Me.tabDebugCommandBreak.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDebugCommandBreak.Controls.Add(Me.btnDebugBreakUnset)
        Me.tabDebugCommandBreak.Controls.Add(Me.btnDebugBreakSet)
        Me.tabDebugCommandBreak.Location = New System.Drawing.Point(4, 28)
        Me.tabDebugCommandBreak.Name = "tabDebugCommandBreak"
        Me.tabDebugCommandBreak.Size = New System.Drawing.Size(480, 248)
        Me.tabDebugCommandBreak.TabIndex = 2
        Me.tabDebugCommandBreak.Text = "Breakpoint"
        '
        'tabDebugCommandStic
        '
        Me.tabDebugCommandStic.BackColor = System.Drawing.Color.White
        Me.tabDebugCommandStic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDebugCommandStic.Controls.Add(Me.chkDebugSticHaltIntrm)
        Me.tabDebugCommandStic.Controls.Add(Me.chkDebugSticDropWrite)
        Me.tabDebugCommandStic.Controls.Add(Me.chkDebugSticHaltBusrq)
        Me.tabDebugCommandStic.Controls.Add(Me.chkDebugSticDropRead)
        Me.tabDebugCommandStic.Controls.Add(Me.btnDebugSticNonInterrupt)
        Me.tabDebugCommandStic.Controls.Add(Me.chkDebugSticFifoLoads)
        Me.tabDebugCommandStic.Controls.Add(Me.chkDebugSticHaltBlanks)
        Me.tabDebugCommandStic.Location = New System.Drawing.Point(4, 28)
        Me.tabDebugCommandStic.Name = "tabDebugCommandStic"
        Me.tabDebugCommandStic.Size = New System.Drawing.Size(480, 248)
        Me.tabDebugCommandStic.TabIndex = 3
        Me.tabDebugCommandStic.Text = "STIC"
        '
        'tabDebugCommandHistory
        '
        Me.tabDebugCommandHistory.BackColor = System.Drawing.Color.White
        Me.tabDebugCommandHistory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDebugCommandHistory.Controls.Add(Me.btnDebugHistoryMemLog)
        Me.tabDebugCommandHistory.Controls.Add(Me.btnDebugHistoryPrint)
        Me.tabDebugCommandHistory.Controls.Add(Me.chkDebugHistoryHistLog)
        Me.tabDebugCommandHistory.Controls.Add(Me.btnDebugHistoryDump)
        Me.tabDebugCommandHistory.Location = New System.Drawing.Point(4, 28)
        Me.tabDebugCommandHistory.Name = "tabDebugCommandHistory"
        Me.tabDebugCommandHistory.Size = New System.Drawing.Size(480, 248)
        Me.tabDebugCommandHistory.TabIndex = 4
        Me.tabDebugCommandHistory.Text = "Log/History"
        '
        'btnDebugHistoryMemLog
        '
        Me.btnDebugHistoryMemLog.Location = New System.Drawing.Point(168, 16)
        Me.btnDebugHistoryMemLog.Name = "btnDebugHistoryMemLog"
        Me.btnDebugHistoryMemLog.Size = New System.Drawing.Size(136, 40)
        Me.btnDebugHistoryMemLog.TabIndex = 1
        Me.btnDebugHistoryMemLog.Text = "Memory Logging"
        Me.btnDebugHistoryMemLog.UseVisualStyleBackColor = True
        '
        'btnDebugHistoryPrint
        '
        Me.btnDebugHistoryPrint.Location = New System.Drawing.Point(320, 16)
        Me.btnDebugHistoryPrint.Name = "btnDebugHistoryPrint"
        Me.btnDebugHistoryPrint.Size = New System.Drawing.Size(136, 40)
        Me.btnDebugHistoryPrint.TabIndex = 2
        Me.btnDebugHistoryPrint.Text = "Print Last Instructions"
        Me.btnDebugHistoryPrint.UseVisualStyleBackColor = True
        '
        'chkDebugHistoryHistLog
        '
        Me.chkDebugHistoryHistLog.AutoSize = True
        Me.chkDebugHistoryHistLog.Location = New System.Drawing.Point(16, 80)
        Me.chkDebugHistoryHistLog.Name = "chkDebugHistoryHistLog"
        Me.chkDebugHistoryHistLog.Size = New System.Drawing.Size(131, 19)
        Me.chkDebugHistoryHistLog.TabIndex = 3
        Me.chkDebugHistoryHistLog.Text = "History Logging"
        Me.chkDebugHistoryHistLog.UseVisualStyleBackColor = True
        '
        'btnDebugHistoryDump
        '
        Me.btnDebugHistoryDump.Location = New System.Drawing.Point(16, 16)
        Me.btnDebugHistoryDump.Name = "btnDebugHistoryDump"
        Me.btnDebugHistoryDump.Size = New System.Drawing.Size(136, 40)
        Me.btnDebugHistoryDump.TabIndex = 0
        Me.btnDebugHistoryDump.Text = "Dump CPU and Memory State"
        Me.btnDebugHistoryDump.UseVisualStyleBackColor = True
        '
        'tabDebugCommandMisc
        '
        Me.tabDebugCommandMisc.BackColor = System.Drawing.Color.White
        Me.tabDebugCommandMisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDebugCommandMisc.Controls.Add(Me.chkDebugMiscLookSymbol)
        Me.tabDebugCommandMisc.Controls.Add(Me.txtDebugMiscLookSymbol)
        Me.tabDebugCommandMisc.Controls.Add(Me.btnDebugMiscLookSymbol)
        Me.tabDebugCommandMisc.Controls.Add(Me.txtDebugMiscExecScript)
        Me.tabDebugCommandMisc.Controls.Add(Me.btnDebugMiscExecScript)
        Me.tabDebugCommandMisc.Controls.Add(Me.txtDebugMiscLoadSymbol)
        Me.tabDebugCommandMisc.Controls.Add(Me.btnDebugMiscLoadSymbol)
        Me.tabDebugCommandMisc.Controls.Add(Me.grpDebugMiscOutFormat)
        Me.tabDebugCommandMisc.Location = New System.Drawing.Point(4, 28)
        Me.tabDebugCommandMisc.Name = "tabDebugCommandMisc"
        Me.tabDebugCommandMisc.Size = New System.Drawing.Size(480, 248)
        Me.tabDebugCommandMisc.TabIndex = 5
        Me.tabDebugCommandMisc.Text = "Miscellaneous"
        '
        'chkDebugMiscLookSymbol
        '
        Me.chkDebugMiscLookSymbol.AutoSize = True
        Me.chkDebugMiscLookSymbol.Location = New System.Drawing.Point(352, 128)
        Me.chkDebugMiscLookSymbol.Name = "chkDebugMiscLookSymbol"
        Me.chkDebugMiscLookSymbol.Size = New System.Drawing.Size(110, 19)
        Me.chkDebugMiscLookSymbol.TabIndex = 3
        Me.chkDebugMiscLookSymbol.Text = "Only Symbols"
        Me.chkDebugMiscLookSymbol.UseVisualStyleBackColor = True
        '
        'txtDebugMiscLookSymbol
        '
        Me.txtDebugMiscLookSymbol.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtDebugMiscLookSymbol.Location = New System.Drawing.Point(168, 128)
        Me.txtDebugMiscLookSymbol.Name = "txtDebugMiscLookSymbol"
        Me.txtDebugMiscLookSymbol.Size = New System.Drawing.Size(168, 20)
        Me.txtDebugMiscLookSymbol.TabIndex = 2
        '
        'btnDebugMiscLookSymbol
        '
        Me.btnDebugMiscLookSymbol.Location = New System.Drawing.Point(16, 120)
        Me.btnDebugMiscLookSymbol.Name = "btnDebugMiscLookSymbol"
        Me.btnDebugMiscLookSymbol.Size = New System.Drawing.Size(136, 32)
        Me.btnDebugMiscLookSymbol.TabIndex = 1
        Me.btnDebugMiscLookSymbol.Text = "Look for Symbols"
        Me.btnDebugMiscLookSymbol.UseVisualStyleBackColor = True
        '
        'txtDebugMiscExecScript
        '
        Me.txtDebugMiscExecScript.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtDebugMiscExecScript.Location = New System.Drawing.Point(168, 208)
        Me.txtDebugMiscExecScript.Name = "txtDebugMiscExecScript"
        Me.txtDebugMiscExecScript.ReadOnly = True
        Me.txtDebugMiscExecScript.Size = New System.Drawing.Size(288, 20)
        Me.txtDebugMiscExecScript.TabIndex = 7
        '
        'btnDebugMiscExecScript
        '
        Me.btnDebugMiscExecScript.Location = New System.Drawing.Point(16, 200)
        Me.btnDebugMiscExecScript.Name = "btnDebugMiscExecScript"
        Me.btnDebugMiscExecScript.Size = New System.Drawing.Size(136, 32)
        Me.btnDebugMiscExecScript.TabIndex = 6
        Me.btnDebugMiscExecScript.Text = "Execute Script"
        Me.btnDebugMiscExecScript.UseVisualStyleBackColor = True
        '
        'txtDebugMiscLoadSymbol
        '
        Me.txtDebugMiscLoadSymbol.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtDebugMiscLoadSymbol.Location = New System.Drawing.Point(168, 168)
        Me.txtDebugMiscLoadSymbol.Name = "txtDebugMiscLoadSymbol"
        Me.txtDebugMiscLoadSymbol.ReadOnly = True
        Me.txtDebugMiscLoadSymbol.Size = New System.Drawing.Size(288, 20)
        Me.txtDebugMiscLoadSymbol.TabIndex = 5
        '
        'btnDebugMiscLoadSymbol
        '
        Me.btnDebugMiscLoadSymbol.Location = New System.Drawing.Point(16, 160)
        Me.btnDebugMiscLoadSymbol.Name = "btnDebugMiscLoadSymbol"
        Me.btnDebugMiscLoadSymbol.Size = New System.Drawing.Size(136, 32)
        Me.btnDebugMiscLoadSymbol.TabIndex = 4
        Me.btnDebugMiscLoadSymbol.Text = "Load Symbol Table"
        Me.btnDebugMiscLoadSymbol.UseVisualStyleBackColor = True
        '
        'grpDebugMiscOutFormat
        '
        Me.grpDebugMiscOutFormat.Controls.Add(Me.rdbDebugMiscOutFormat1)
        Me.grpDebugMiscOutFormat.Controls.Add(Me.rdbDebugMiscOutFormat4)
        Me.grpDebugMiscOutFormat.Controls.Add(Me.rdbDebugMiscOutFormat2)
        Me.grpDebugMiscOutFormat.Controls.Add(Me.rdbDebugMiscOutFormat3)
        Me.grpDebugMiscOutFormat.Location = New System.Drawing.Point(16, 16)
        Me.grpDebugMiscOutFormat.Name = "grpDebugMiscOutFormat"
        Me.grpDebugMiscOutFormat.Size = New System.Drawing.Size(288, 80)
        Me.grpDebugMiscOutFormat.TabIndex = 0
        Me.grpDebugMiscOutFormat.TabStop = False
        Me.grpDebugMiscOutFormat.Text = "Label/Address Output Format"
        '
        'rdbDebugMiscOutFormat1
        '
        Me.rdbDebugMiscOutFormat1.AutoSize = True
        Me.rdbDebugMiscOutFormat1.Checked = True
        Me.rdbDebugMiscOutFormat1.Location = New System.Drawing.Point(16, 24)
        Me.rdbDebugMiscOutFormat1.Name = "rdbDebugMiscOutFormat1"
        Me.rdbDebugMiscOutFormat1.Size = New System.Drawing.Size(144, 19)
        Me.rdbDebugMiscOutFormat1.TabIndex = 0
        Me.rdbDebugMiscOutFormat1.TabStop = True
        Me.rdbDebugMiscOutFormat1.Text = "0 - LABEL ($1234)"
        Me.rdbDebugMiscOutFormat1.UseVisualStyleBackColor = True
        '
        'rdbDebugMiscOutFormat4
        '
        Me.rdbDebugMiscOutFormat4.AutoSize = True
        Me.rdbDebugMiscOutFormat4.Location = New System.Drawing.Point(184, 48)
        Me.rdbDebugMiscOutFormat4.Name = "rdbDebugMiscOutFormat4"
        Me.rdbDebugMiscOutFormat4.Size = New System.Drawing.Size(88, 19)
        Me.rdbDebugMiscOutFormat4.TabIndex = 3
        Me.rdbDebugMiscOutFormat4.Text = "3 - $1234"
        Me.rdbDebugMiscOutFormat4.UseVisualStyleBackColor = True
        '
        'rdbDebugMiscOutFormat2
        '
        Me.rdbDebugMiscOutFormat2.AutoSize = True
        Me.rdbDebugMiscOutFormat2.Location = New System.Drawing.Point(184, 24)
        Me.rdbDebugMiscOutFormat2.Name = "rdbDebugMiscOutFormat2"
        Me.rdbDebugMiscOutFormat2.Size = New System.Drawing.Size(88, 19)
        Me.rdbDebugMiscOutFormat2.TabIndex = 1
        Me.rdbDebugMiscOutFormat2.Text = "1 - LABEL"
        Me.rdbDebugMiscOutFormat2.UseVisualStyleBackColor = True
        '
        'rdbDebugMiscOutFormat3
        '
        Me.rdbDebugMiscOutFormat3.AutoSize = True
        Me.rdbDebugMiscOutFormat3.Location = New System.Drawing.Point(16, 48)
        Me.rdbDebugMiscOutFormat3.Name = "rdbDebugMiscOutFormat3"
        Me.rdbDebugMiscOutFormat3.Size = New System.Drawing.Size(144, 19)
        Me.rdbDebugMiscOutFormat3.TabIndex = 2
        Me.rdbDebugMiscOutFormat3.Text = "2 - $1234 (LABEL)"
        Me.rdbDebugMiscOutFormat3.UseVisualStyleBackColor = True
        '
        'dlgOpenFile
        '
        Me.dlgOpenFile.FileName = "OpenFileDialog1"
        '
        'menDebugBotoes
        '
        Me.menDebugBotoes.BackColor = System.Drawing.Color.Gainsboro
        Me.menDebugBotoes.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.menDebugBotoes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menDebugBotoesCancela, Me.menSeparador1, Me.lblDebugParm1, Me.txtDebugParm1, Me.lblDebugParm2, Me.txtDebugParm2})
        Me.menDebugBotoes.Location = New System.Drawing.Point(0, 0)
        Me.menDebugBotoes.Name = "menDebugBotoes"
        Me.menDebugBotoes.Size = New System.Drawing.Size(1134, 29)
        Me.menDebugBotoes.TabIndex = 0
        Me.menDebugBotoes.Text = "Menu"
        '
        'menDebugBotoesCancela
        '
        Me.menDebugBotoesCancela.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.menDebugBotoesCancela.Image = CType(resources.GetObject("menDebugBotoesCancela.Image"), System.Drawing.Image)
        Me.menDebugBotoesCancela.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.menDebugBotoesCancela.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menDebugBotoesCancela.Margin = New System.Windows.Forms.Padding(5, 1, 1, 2)
        Me.menDebugBotoesCancela.Name = "menDebugBotoesCancela"
        Me.menDebugBotoesCancela.Size = New System.Drawing.Size(26, 26)
        Me.menDebugBotoesCancela.Text = "Cancelar"
        '
        'menSeparador1
        '
        Me.menSeparador1.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.menSeparador1.Name = "menSeparador1"
        Me.menSeparador1.Size = New System.Drawing.Size(6, 29)
        '
        'lblDebugParm1
        '
        Me.lblDebugParm1.Margin = New System.Windows.Forms.Padding(0, 1, 2, 2)
        Me.lblDebugParm1.Name = "lblDebugParm1"
        Me.lblDebugParm1.Size = New System.Drawing.Size(20, 26)
        Me.lblDebugParm1.Text = "#1"
        '
        'txtDebugParm1
        '
        Me.txtDebugParm1.Margin = New System.Windows.Forms.Padding(1, 0, 10, 0)
        Me.txtDebugParm1.Name = "txtDebugParm1"
        Me.txtDebugParm1.Size = New System.Drawing.Size(60, 29)
        Me.txtDebugParm1.TextBox.MinimumSize = Me.txtDebugParm1.Size
        '
        'lblDebugParm2
        '
        Me.lblDebugParm2.Margin = New System.Windows.Forms.Padding(0, 1, 2, 2)
        Me.lblDebugParm2.Name = "lblDebugParm2"
        Me.lblDebugParm2.Size = New System.Drawing.Size(20, 26)
        Me.lblDebugParm2.Text = "#2"
        '
        'txtDebugParm2
        '
        Me.txtDebugParm2.Name = "txtDebugParm2"
        Me.txtDebugParm2.Size = New System.Drawing.Size(60, 29)
        Me.txtDebugParm2.TextBox.MinimumSize = Me.txtDebugParm2.Size
        '
        'frmDebug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1134, 616)
        Me.Controls.Add(Me.menDebugBotoes)
        Me.Controls.Add(Me.tabDebugCommand)
        Me.Controls.Add(Me.tabDebugLists)
        Me.Controls.Add(Me.lstExecutar)
        Me.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(30, 30)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDebug"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IntelliTool - jzIntv Debug"
        Me.tabDebugLists.ResumeLayout(False)
        Me.tabDebugListsBreakpoints.ResumeLayout(False)
        Me.tabDebugListsWatching.ResumeLayout(False)
        Me.tabDebugListsMemory.ResumeLayout(False)
        Me.tabDebugListsMemory.PerformLayout()
        Me.tabDebugListsGram.ResumeLayout(False)
        Me.tabDebugListsGram.PerformLayout()
        Me.tabDebugCommand.ResumeLayout(False)
        Me.tabDebugCommandRun.ResumeLayout(False)
        Me.tabDebugCommandRun.PerformLayout()
        Me.tabDebugCommandState.ResumeLayout(False)
        Me.tabDebugCommandBreak.ResumeLayout(False)
        Me.tabDebugCommandStic.ResumeLayout(False)
        Me.tabDebugCommandStic.PerformLayout()
        Me.tabDebugCommandHistory.ResumeLayout(False)
        Me.tabDebugCommandHistory.PerformLayout()
        Me.tabDebugCommandMisc.ResumeLayout(False)
        Me.tabDebugCommandMisc.PerformLayout()
        Me.grpDebugMiscOutFormat.ResumeLayout(False)
        Me.grpDebugMiscOutFormat.PerformLayout()
        Me.menDebugBotoes.ResumeLayout(False)
        Me.menDebugBotoes.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstExecutar As System.Windows.Forms.ListBox
    Friend WithEvents chkDebugRunStepTS As System.Windows.Forms.CheckBox
    Friend WithEvents chkDebugRunStepCPU As System.Windows.Forms.CheckBox
    Friend WithEvents lstDebugBreakList As System.Windows.Forms.ListBox
    Friend WithEvents btnDebugBreakList As System.Windows.Forms.Button
    Friend WithEvents btnDebugBreakUnset As System.Windows.Forms.Button
    Friend WithEvents btnDebugBreakSet As System.Windows.Forms.Button
    Friend WithEvents btnDebugRunBreak As System.Windows.Forms.Button
    Friend WithEvents btnDebugRunQuit As System.Windows.Forms.Button
    Friend WithEvents btnDebugRunTrace As System.Windows.Forms.Button
    Friend WithEvents btnDebugRunFF As System.Windows.Forms.Button
    Friend WithEvents btnDebugRunStep As System.Windows.Forms.Button
    Friend WithEvents btnDebugRunRun As System.Windows.Forms.Button
    Friend WithEvents btnDebugStatePokeVal As System.Windows.Forms.Button
    Friend WithEvents btnDebugStateEnterVal As System.Windows.Forms.Button
    Friend WithEvents btnDebugStateWriteReg As System.Windows.Forms.Button
    Friend WithEvents btnDebugStateMemory As System.Windows.Forms.Button
    Friend WithEvents btnDebugStateUnassemble As System.Windows.Forms.Button
    Friend WithEvents btnDebugStateWtchWrite As System.Windows.Forms.Button
    Friend WithEvents btnDebugStateWtchRead As System.Windows.Forms.Button
    Friend WithEvents btnDebugStateWtchListWrite As System.Windows.Forms.Button
    Friend WithEvents btnDebugStateWtchListRead As System.Windows.Forms.Button
    Friend WithEvents lstDebugStateWtchList As System.Windows.Forms.ListBox
    Friend WithEvents tabDebugLists As System.Windows.Forms.TabControl
    Friend WithEvents tabDebugListsBreakpoints As System.Windows.Forms.TabPage
    Friend WithEvents tabDebugListsWatching As System.Windows.Forms.TabPage
    Friend WithEvents tabDebugListsMemory As System.Windows.Forms.TabPage
    Friend WithEvents lstDebugStateMemory As System.Windows.Forms.ListBox
    Friend WithEvents chkDebugSticDropRead As System.Windows.Forms.CheckBox
    Friend WithEvents btnDebugSticGramShot As System.Windows.Forms.Button
    Friend WithEvents chkDebugSticDropWrite As System.Windows.Forms.CheckBox
    Friend WithEvents chkDebugSticHaltBlanks As System.Windows.Forms.CheckBox
    Friend WithEvents chkDebugSticFifoLoads As System.Windows.Forms.CheckBox
    Friend WithEvents btnDebugSticGramText As System.Windows.Forms.Button
    Friend WithEvents tabDebugListsGram As System.Windows.Forms.TabPage
    Friend WithEvents txtDebugGram As System.Windows.Forms.TextBox
    Friend WithEvents btnDebugSticNonInterrupt As System.Windows.Forms.Button
    Friend WithEvents chkDebugSticHaltBusrq As System.Windows.Forms.CheckBox
    Friend WithEvents chkDebugSticHaltIntrm As System.Windows.Forms.CheckBox
    Friend WithEvents tabDebugCommand As System.Windows.Forms.TabControl
    Friend WithEvents tabDebugCommandRun As System.Windows.Forms.TabPage
    Friend WithEvents tabDebugCommandState As System.Windows.Forms.TabPage
    Friend WithEvents tabDebugCommandBreak As System.Windows.Forms.TabPage
    Friend WithEvents tabDebugCommandStic As System.Windows.Forms.TabPage
    Friend WithEvents tabDebugCommandHistory As System.Windows.Forms.TabPage
    Friend WithEvents tabDebugCommandMisc As System.Windows.Forms.TabPage
    Friend WithEvents btnDebugSticGramCopy As System.Windows.Forms.Button
    Friend WithEvents chkDebugHistoryHistLog As System.Windows.Forms.CheckBox
    Friend WithEvents btnDebugHistoryDump As System.Windows.Forms.Button
    Friend WithEvents btnDebugHistoryPrint As System.Windows.Forms.Button
    Friend WithEvents btnDebugHistoryMemLog As System.Windows.Forms.Button
    Friend WithEvents rdbDebugMiscOutFormat4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDebugMiscOutFormat3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDebugMiscOutFormat2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDebugMiscOutFormat1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpDebugMiscOutFormat As System.Windows.Forms.GroupBox
    Friend WithEvents txtDebugMiscLoadSymbol As System.Windows.Forms.TextBox
    Friend WithEvents btnDebugMiscLoadSymbol As System.Windows.Forms.Button
    Friend WithEvents txtDebugMiscExecScript As System.Windows.Forms.TextBox
    Friend WithEvents btnDebugMiscExecScript As System.Windows.Forms.Button
    Friend WithEvents txtDebugMiscLookSymbol As System.Windows.Forms.TextBox
    Friend WithEvents btnDebugMiscLookSymbol As System.Windows.Forms.Button
    Friend WithEvents chkDebugMiscLookSymbol As System.Windows.Forms.CheckBox
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkDebugStateMemoryLimpar As System.Windows.Forms.CheckBox
    Friend WithEvents tipDebug As System.Windows.Forms.ToolTip
    Friend WithEvents menDebugBotoes As System.Windows.Forms.ToolStrip
    Friend WithEvents menDebugBotoesCancela As System.Windows.Forms.ToolStripButton
    Friend WithEvents menSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblDebugParm1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtDebugParm1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lblDebugParm2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtDebugParm2 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents chkDebugSticGramShot As System.Windows.Forms.CheckBox
End Class
