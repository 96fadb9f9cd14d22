#!/bin/sh
echo "Example App is running."
