-- Adds the rows of valnevia-DefaultData.sql that are missing and sets the database version.
USE [valnevia]
GO
INSERT OR IGNORE INTO [t_a_SystemParam] ([f_No], [f_Name], [f_EName], [f_Value]) VALUES (10, 'Cycle', 'Cycle', '100');
INSERT OR IGNORE INTO [t_a_SystemParam] ([f_No], [f_Name], [f_EName], [f_Value]) VALUES (11, 'COM Port', 'COM Port', '1');
INSERT OR IGNORE INTO [t_a_SystemParam] ([f_No], [f_Name], [f_EName], [f_Value]) VALUES (9, 'DB Version', 'DB Version', '3');
UPDATE [t_a_SystemParam] SET [f_Value] = '3' WHERE [f_No] = 9;
GO
