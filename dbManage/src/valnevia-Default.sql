-- Tables of the valnevia database, created by "Create" (frmDBValnevia).
USE [valnevia]
GO
CREATE TABLE [t_a_SystemParam] (
  [f_No] INT NOT NULL PRIMARY KEY,
  [f_Name] VARCHAR(50) NULL,
  [f_EName] VARCHAR(50) NULL,
  [f_Value] VARCHAR(50) NULL
);
GO
