// Stand-in for the M2Mqtt MQTT client library: the event data of MqttClient
// (namespace uPLibrary.Networking.M2Mqtt.Messages), only what the program reads.
using System;

namespace uPLibrary.Networking.M2Mqtt.Messages
{
    public class MqttMsgPublishEventArgs : EventArgs
    {
        public MqttMsgPublishEventArgs(byte[] message) { Message = message; }

        public byte[] Message { get; private set; }
    }

    public class MqttMsgSubscribedEventArgs : EventArgs { }
}
