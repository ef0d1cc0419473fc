#!/usr/bin/env python3
"""Stand-in for Alexa, which can't be had here: sends Alexa's discovery directive to the running
AlexaDeviceGenerator on localhost and prints its answer.

Usage: python3 stubs/alexa_discover.py [port]
Without a port it takes ListenPort from src/bin/Debug/net48/AlexaDeviceGenerator.exe.config."""
import json, os, sys, urllib.request, uuid, xml.etree.ElementTree as ET


def configured_port():
    config = os.path.join(os.path.dirname(os.path.abspath(__file__)), "..", "src", "bin", "Debug",
                          "net48", "AlexaDeviceGenerator.exe.config")
    for setting in ET.parse(config).iter("setting"):
        if setting.get("name") == "ListenPort":
            return setting.findtext("value")


port = sys.argv[1] if len(sys.argv) > 1 else configured_port()
directive = {"directive": {
    "header": {"namespace": "Alexa.Discovery", "name": "Discover", "payloadVersion": "3",
               "messageId": str(uuid.uuid4())},
    "payload": {"scope": {"type": "BearerToken", "token": "stand-in-token"}}}}
request = urllib.request.Request(f"http://localhost:{port}/", data=json.dumps(directive).encode(),
                                 headers={"Content-Type": "application/json"})
with urllib.request.urlopen(request, timeout=10) as answer:
    print(json.dumps(json.load(answer), indent=2, ensure_ascii=False))
