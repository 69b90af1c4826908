// Stand-in for PIEHidDotNet (PIEDevice, PIEDataHandler, PIEErrorHandler, DataCallbackFilterType): the
// members 020 (FootPedal) calls. There are no P.I. Engineering devices (foot pedals) here: enumerating
// finds none, so no data or error callbacks are ever made.
using System;

namespace PIEHidDotNet
{
    public interface PIEDataHandler
    {
        void HandlePIEHidData(byte[] data, PIEDevice sourceDevice);
    }

    public interface PIEErrorHandler
    {
        void HandlePIEHidError(int error, PIEDevice sourceDevice);
    }

    public enum DataCallbackFilterType
    {
        callbackAllDataReports
    }

    public class PIEDevice
    {
        private PIEDevice()
        {
        }

        /// <summary>The devices attached to this machine: none.</summary>
        public static PIEDevice[] EnumeratePIE()
        {
            return new PIEDevice[0];
        }

        public int Pid { get; private set; }
        public int HidUsagePage { get; private set; }

        public int SetupInterface() { return 0; }
        public void CloseInterface() { }
        public void SetDataCallback(PIEDataHandler handler, DataCallbackFilterType filter) { }
        public void SetErrorCallback(PIEErrorHandler handler) { }
    }
}
