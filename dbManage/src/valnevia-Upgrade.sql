-- Brings an older valnevia database to the tables of valnevia-Default.sql.
USE [valnevia]
GO
CREATE TABLE IF NOT EXISTS [t_a_SystemParam] (
  [f_No] INT NOT NULL PRIMARY KEY,
  [f_Name] VARCHAR(50) NULL,
  [f_EName] VARCHAR(50) NULL,
  [f_Value] VARCHAR(50) NULL
);
GO
