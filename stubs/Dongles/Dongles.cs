// Stand-in for the dongle SDKs NovinAfzar (USB HID lock), NovinAfzar1 (network lock shell), TINYLib
// (TinyPlus) and ARM, which can't be had. Each is a device with no dongle attached: every lookup finds
// none, every read, write or query fails with "no lock found", and nothing is ever written. Only the
// members RALVELIN.HardLock calls are here. ARM_Class is the ARM SDK's reply helper that goes with it.
using System;
using System.Linq;
using System.Text;

namespace Dongles
{
    // What the NovinAfzar drivers share: the error state and the delimited-number text form.
    public abstract class NoLockDevice
    {
        public const int NoLockFound = 1;
        public int ErrNo { get; private set; }
        public string ErrDescr { get; private set; } = "";
        public string ErrDescrFA { get; private set; } = "";
        public string DeviceSerial { get; private set; } = "";

        protected void Ready() { ErrNo = 0; ErrDescr = ""; ErrDescrFA = ""; }
        protected string NoLock()
        {
            ErrNo = NoLockFound; DeviceSerial = "";
            ErrDescr = "No lock found."; ErrDescrFA = "قفل سخت افزاری یافت نشد";
            return "";
        }

        // "RAL" -> "52;41;4c" for radix 16: each character's code in the radix, joined by the delimiter.
        public string ConvStringToDelimiteredString(string text, int radix, string delimiter = ";")
        {
            Ready();
            return string.Join(delimiter, (text ?? "").Select(c => Convert.ToString((int)c, radix)));
        }
        public string ConvDelimiteredStringToString(string text, int radix, string delimiter = ";")
        {
            Ready();
            var sb = new StringBuilder();
            foreach (var part in (text ?? "").Split(new[] { delimiter }, StringSplitOptions.RemoveEmptyEntries))
                sb.Append((char)Convert.ToInt32(part, radix));
            return sb.ToString();
        }

        public void GetFirstDevice() => NoLock();
        public void SelectDevice(string serial) => NoLock();
        public void GetDeviceReady() => NoLock();
        public string GetDataBlockStr(string vid, string pwd, ushort start, ushort length) => NoLock();
        public string GetEncryption(string vid, string pwd, string data, ushort repetition) => NoLock();
        public string GetDecryption(string vid, string pwd, string data, ushort repetition) => NoLock();
        public int GetNET() { NoLock(); return 0; }
    }
}

namespace NovinAfzar
{
    // The USB HID lock on this machine.
    public class clsHIDLock : Dongles.NoLockDevice
    {
        public void Init() => Ready();
        public int GetDeviceCount() => 0;
        public void GetNextDevice() => NoLock();
        public void SetDataBlockStr(string vid, string pwd, ushort start, ushort length, string data) => NoLock();
        public void Finalize() => Ready(); // the SDK's release call
    }
}

namespace NovinAfzar1
{
    // The shell to a network lock server at Host:Port; the server has no lock attached.
    public class WSshell : Dongles.NoLockDevice
    {
        public string Host { get; set; }
        public int Port { get; set; }
        public void init() => Ready();
        public void Login(string user, string password) => NoLock();
        public void SetDataBlockStr(string vid, string pwd, ushort start, ushort length, string data, string key) => NoLock();
        public void Logout() => Ready();
    }
}

namespace TINYLib
{
    public interface TinyPlusCtrl
    {
        short FindFirstTPlus(string data, string information, string number);
        short FindNetTPlus(string host, string data);
        string GetTPlusData(int slot);
        short SetTPlusData(int slot, string data);
        string GetTPlusQuery(string query);
        short GetTPlusErrorCode();
        void DisconnectFromTPlus();
    }

    // The TinyPlus lock, local or through a network server: none found.
    public class TinyPlusCtrlClass : TinyPlusCtrl
    {
        public const short NotFound = 1;
        private short error;
        public short FindFirstTPlus(string data, string information, string number) => error = NotFound;
        public short FindNetTPlus(string host, string data) => error = NotFound;
        public string GetTPlusData(int slot) { error = NotFound; return ""; }
        public short SetTPlusData(int slot, string data) => error = NotFound;
        public string GetTPlusQuery(string query) { error = NotFound; return ""; }
        public short GetTPlusErrorCode() => error;
        public void DisconnectFromTPlus() => error = 0;
    }
}

namespace ARM
{
    public enum IWhichData { SERIAL_NUM, DATA_PARTITION, NT_USER }

    // The ARM lock, local or through a network server. Every reply is a byte array: byte 0 the status
    // (1 logged in to the driver, 100 the key's error code read, NoDevice no key), then the payload text
    // in UTF-8. The driver login works; no key is ever found.
    public class ARMClass
    {
        public const byte LoggedIn = 1, NoDevice = 2;
        internal static byte[] Reply(byte status, string payload = "") =>
            new[] { status }.Concat(Encoding.UTF8.GetBytes(payload ?? "")).ToArray();

        public object Authenticate(uint challenge) => Reply(LoggedIn);
        public object NetAuthenticate(string host, uint challenge) => Reply(LoggedIn);
        public void FindFirstARM(byte[] userKey, string featureName, string whichData) { }
        public void FindNetARM(byte[] userKey) { }
        public object GetARMErrorCode(byte[] challenge) => Reply(NoDevice);
        public object GetARMData(IWhichData which, uint nonce) => Reply(NoDevice);
        public void SetARMData(IWhichData which, object data) { }
        public object GetARMQuery(object request) => Reply(NoDevice);
    }
}

// The ARM SDK's helper for ARMClass's requests and replies (HardLockClient calls it unqualified).
public class ARM_Class
{
    private static byte Status(object reply) => reply is byte[] b && b.Length > 0 ? b[0] : (byte)0;
    private static string Payload(object reply) =>
        reply is byte[] b && b.Length > 1 ? Encoding.UTF8.GetString(b, 1, b.Length - 1) : "";

    public byte CheckAuthenticate(object reply, uint challenge) => Status(reply);
    public byte GenerateErrorCode(object reply, byte[] userKey, byte[] challenge) => Status(reply);
    public string DecodData(object reply, ARM.IWhichData which, uint nonce) => Payload(reply);
    public string DecodeQueryResponse(object reply, byte[] userKey) => Payload(reply);
    public object EncodeQueryRequest(string query, byte[] userKey) => Encoding.UTF8.GetBytes(query ?? "");
    public object CodeData(ARM.IWhichData which, string data, byte[] userKey) => Encoding.UTF8.GetBytes(data ?? "");
    // The 16-byte key the lookup is made with: the key name's text, then the user key, cut or padded to 16.
    public byte[] CreateUserKey(string keyName, byte[] userKey) =>
        Encoding.UTF8.GetBytes(keyName ?? "").Concat(userKey ?? new byte[0]).Concat(new byte[16]).Take(16).ToArray();
}
