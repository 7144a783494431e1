/*
 * Declares the storage contract: open a password-protected database, insert button actions and
 * device readings, and clear those records either fully or before a time limit.
 */
using System;

namespace BraraNix.DBControl
{
    public interface IDBController
    {
        bool OpenDB(string Path, string Password);
        bool InsertAction(string f_buttonName, int f_buttonIndex, System.DateTime f_time);
        bool InsertDeviceData(string f_deviceType, int f_deviceZWaveNodeId, string f_deviceName, string f_deviceValue, System.DateTime f_time, string f_location);
        bool clearAction();
        bool clearDeviceData();
        bool clearAction(DateTime dtLimit);
        bool clearDeviceData(DateTime dtLimit);
    }
}
