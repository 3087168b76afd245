' Stands in for the Windows Task Scheduler console (taskschd.msc): a window listing the tasks
' that the Task Scheduler stand-in keeps (see stubs/Windows/TaskScheduler.vb), one row each
' with name, enabled, daily time and interval, program, arguments and start folder.
Module Taskschd
    Sub Main()
        Dim list As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}
        For Each c As String In {"Name", "Enabled", "Time", "Every (days)", "Program", "Arguments", "Start in"}
            list.Columns.Add(c, If(c = "Program" Or c = "Start in", 260, 100))
        Next
        For Each t In New TaskService().RootFolder.GetTasks()
            Dim trig As DailyTrigger = t.Definition.Triggers.FirstOrDefault()
            Dim act As ExecAction = t.Definition.Actions.FirstOrDefault()
            list.Items.Add(New ListViewItem({t.Name, t.Enabled.ToString(),
                If(trig Is Nothing, "", trig.StartBoundary.ToString("HH:mm")), If(trig Is Nothing, "", trig.DaysInterval.ToString()),
                If(act Is Nothing, "", act.Path), If(act Is Nothing, "", act.Arguments), If(act Is Nothing, "", act.WorkingDirectory)}))
        Next
        Dim form As New Form With {.Text = "Task Scheduler", .Width = 1100, .Height = 300}
        form.Controls.Add(list)
        Application.Run(form)
    End Sub
End Module
