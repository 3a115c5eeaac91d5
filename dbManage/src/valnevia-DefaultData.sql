-- Rows of a new valnevia database: 9 database version, 10 cycle, 11 COM port number.
USE [valnevia]
GO
INSERT INTO [t_a_SystemParam] ([f_No], [f_Name], [f_EName], [f_Value]) VALUES (9, 'DB Version', 'DB Version', '3');
INSERT INTO [t_a_SystemParam] ([f_No], [f_Name], [f_EName], [f_Value]) VALUES (10, 'Cycle', 'Cycle', '100');
INSERT INTO [t_a_SystemParam] ([f_No], [f_Name], [f_EName], [f_Value]) VALUES (11, 'COM Port', 'COM Port', '1');
GO
