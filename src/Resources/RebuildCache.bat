@echo off
rem Deletes the icon cache files so that Windows builds them anew.
del /f /a /q "%LOCALAPPDATA%\IconCache.db"
del /f /a /q "%LOCALAPPDATA%\Microsoft\Windows\Explorer\iconcache_*.db"
